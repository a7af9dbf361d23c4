Imports Power_Config_Advanced
Imports ACU_Controls

Namespace Power_Config_Advanced
''' <summary>
''' Holds the logbook state for one parent module; the list box items are Integer indices into
''' lstLogBookData, or a single String.Empty placeholder when nothing is shown.
''' </summary>
Friend Class uc_MFULogbook

    ' --------------------------------------------------------
    ' Member variables and initialization of globals
    ' --------------------------------------------------------
    Private iParentUSINr As Integer = -1 ' invalid USI-Nr of parent-module
    ''' <summary>
    ''' Assigned through piParentModuleNr; while it stays -1, uc_Logbook_Shown leaves
    ''' bParentFormCompletelyLoaded False.
    ''' </summary>
    Private iParentModuleNr As Integer = -1 ' invalid Module-Nr of parent-module
    ''' <summary>
    ''' Only uc_Logbook_Shown sets this True; while it is False, toggling a filter check box leaves
    ''' the list unchanged.
    ''' </summary>
    Private bParentFormCompletelyLoaded As Boolean = False ' FALSE, if parent form is currently loaded
    ''' <summary>
    ''' When True, item 0 of the list box is the placeholder, so DrawItem paints a hint text and
    ''' SelectedIndexChanged ignores the selection instead of converting the empty string to an
    ''' index.
    ''' </summary>
    Private bListBoxIsStillEmpty As Boolean = True ' TRUE, if the listbox contains no logbook entries
    ''' <summary>
    ''' Entries are kept in the order they were decoded or loaded; GenerateLogBookList walks it from
    ''' the end, so the last element appears at the top, and the row number drawn is its index plus
    ''' one.
    ''' </summary>
    Private lstLogBookData As New List(Of strct_LogBookData) ' List where the logbook data are stored

    ' --------------------------------------------------------
    ' Events & Delegates
    ' --------------------------------------------------------
    Friend Event evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) ' Event for writing into the USB Buffers


    ' --------------------------------------------------------
    ' Properties
    ' --------------------------------------------------------
    <System.ComponentModel.Description("USI-Nummer des Parent-Moduls"), System.ComponentModel.DefaultValue("-1")> Friend Property piParentUSINr() As Integer
        Get
            Return iParentUSINr
        End Get
        Set(value As Integer)
            ' No range check here; negative values are only caught later by uc_Logbook_Shown.
            iParentUSINr = value
        End Set
    End Property


    <System.ComponentModel.Description("Module-Nummer des Parent-Moduls"), System.ComponentModel.DefaultValue("-1")> Friend Property piParentModuleNr() As Integer
        Get
            Return iParentModuleNr
        End Get
        Set(value As Integer)
            iParentModuleNr = value
        End Set
    End Property


    ' --------------------------------------------------------
    ' Functions & Sub 
    ' --------------------------------------------------------
    ' ----- Funcs & Subs for initializing the user control -----
    Private Sub LoadThisUserControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Clear screen
        ProjectWideVariables.bDoNotSetAsterisk = True
        ' The global flag stays True only for the span of this clearing, the initial list build
        ' and the handler registration. Clearing both the rows and the store lets the following
        ' GenerateLogBookList add just the placeholder.
        Me.fflb_LogbookEntries.Items.Clear()
        lstLogBookData.Clear()
        ' Generate the default logbook list
        GenerateLogBookList()
        ' Add event handler
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        ' The handler registered just above routes forwarded read replies to
        ' EvaluateResponseOfReadFSPxx_Event; it is added once per Load of the control.
        ProjectWideVariables.bDoNotSetAsterisk = False
    End Sub

    ''' <summary>
    ''' Must be called by the parent after piParentUSINr and piParentModuleNr are set, because only
    ''' then are filter changes allowed to rebuild the list. If either number is still negative, it
    ''' shows a debug error and the flag stays False.
    ''' </summary>
    Friend Sub uc_Logbook_Shown()
        If iParentUSINr < 0 Or iParentModuleNr < 0 Then
            ' ----- One or both variables are invalid -----
            ShowMessage.ShowMessage.ShowMsg("Not all 'uc_MFULogbook' variables initialized - DEBUG!", ShowMessage.ShowMsgImage.Image_Error, "Debug", "Microsoft Sans Serif", 8)
        Else
            ' ----- Both vars were initialized properly -----
            bParentFormCompletelyLoaded = True
        End If
    End Sub

    ''' <summary>
    ''' Resets the background of text boxes and combo boxes to the unchanged color; only direct
    ''' children in Me.Controls are visited, so controls nested inside containers keep their color.
    ''' </summary>
    Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
        ' ----- Change all fields back to non-changed color -----
        For Each ctlTempControlFromTabPage As Control In Me.Controls
            If TypeOf ctlTempControlFromTabPage Is TextBox _
            Or TypeOf ctlTempControlFromTabPage Is ComboBox Then
                ctlTempControlFromTabPage.BackColor = ProjectWideConstants.cColorBackUnchanged
            End If
        Next
    End Sub


    ' ----- Funcs & Subs for the logbook buttons and filters -----
    Private Sub btn_DownloadLogbookFromMFU_Click(sender As Object, e As EventArgs) Handles btn_DownloadLogbookFromMFU.Click
        ' ----- Get act. logbook data from MFUxx -----
        RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("RD", 0, 0, "FSP235_Logbook", ""))
    End Sub

    ''' <summary>
    ''' Suggests a file name in the last used folder. On OK, it remembers the chosen path globally
    ''' and then writes lstLogBookData as currently held, whatever filters are active.
    ''' </summary>
    Private Sub btn_SaveLogbookToFile_Click(sender As Object, e As EventArgs) Handles btn_SaveLogbookToFile.Click
        ' ----- Opens SaveFileDialog -----
        Dim SaveLogbookFileDialog As New SaveFileDialog
        Dim sSerialNumber As String = String.Empty
        ' The start folder is the folder of the last opened or saved logbook, or the default
        ' folder, created on demand.
        SaveLogbookFileDialog.InitialDirectory = SetGetPathForXLOGFileMaybeGenerateFolder()
        ' The name joins a prefix, the suggestion text and the current local time as
        ' day-month-year_hour-minute-second, with hyphens so the name contains no colons.
        SaveLogbookFileDialog.FileName = "MFULogbook_" & mod_Functions_SuggestionForFileName() & "_" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xlog"
        SaveLogbookFileDialog.Filter = "XLOG files (*.xlog)|*.xlog|All files (*.*)|*.*"
        If SaveLogbookFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Stored before saving so that the next open or save dialog starts in this folder.
            ProjectWideVariables.sMFULogBookFile_PathAndName = SaveLogbookFileDialog.FileName
            ' ----- Saves MFU Settings -----
            mod_XMLHandling_SaveMFUxxLogbookFile(ProjectWideVariables.sMFULogBookFile_PathAndName, lstLogBookData)
        End If
    End Sub

    ''' <summary>
    ''' Loads an .xlog file into lstLogBookData after the user confirms the dialog; cancelling
    ''' leaves the current store and rows untouched.
    ''' </summary>
    Private Sub btn_OpenLogbookFromFile_Click(sender As Object, e As EventArgs) Handles btn_OpenLogbookFromFile.Click
        ' ----- Opens OpenFileDialog -----
        Dim OpenLogbookFileDialog As New OpenFileDialog()
        OpenLogbookFileDialog.InitialDirectory = SetGetPathForXLOGFileMaybeGenerateFolder()
        OpenLogbookFileDialog.Filter = "XLOG files (*.xlog)|*.xlog|All files (*.*)|*.*"
        OpenLogbookFileDialog.FileName = ".XLOG"
        If OpenLogbookFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Rows are cleared first because they hold indices into lstLogBookData, which
            ' LoadLogbookFile clears and refills.
            Me.fflb_LogbookEntries.Items.Clear()
            ProjectWideVariables.sMFULogBookFile_PathAndName = OpenLogbookFileDialog.FileName
            Try
                ' Any exception while reading is shown to the user rather than propagated; entries
                ' added before the failure stay in the store, not reversed.
                LoadLogbookFile(ProjectWideVariables.sMFULogBookFile_PathAndName)
            Catch ex As Exception
                ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFULogbook - LoadLogbookFile", ShowMessage.ShowMsgImage.Image_Error)
            End Try
            ' Runs after success or failure, so the rows match whatever lstLogBookData now holds,
            ' or show the placeholder.
            GenerateLogBookList()
        End If

    End Sub

    ''' <summary>
    ''' Returns the folder for file dialogs. With no remembered file path it is
    ''' Documents\PowerConfigAdvanced\MFULogbook; otherwise it is the directory part of the
    ''' remembered path.
    ''' </summary>
    Private Function SetGetPathForXLOGFileMaybeGenerateFolder() As String
        Dim sPathForXLOGFile As String = String.Empty
        If ProjectWideVariables.sMFULogBookFile_PathAndName = String.Empty Then
            sPathForXLOGFile = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            sPathForXLOGFile = System.IO.Path.Combine(sPathForXLOGFile, "PowerConfigAdvanced\MFULogbook")
            ' CreateDirectory is only called when the folder is missing, so this default folder
            ' exists before a dialog opens on it.
            If Not System.IO.Directory.Exists(sPathForXLOGFile) Then System.IO.Directory.CreateDirectory(sPathForXLOGFile)
            Return sPathForXLOGFile
        Else
            Return System.IO.Path.GetDirectoryName(ProjectWideVariables.sMFULogBookFile_PathAndName)
        End If
    End Function


    ''' <summary>
    ''' One handler serves all four filter check boxes; each change rebuilds the whole row list from
    ''' lstLogBookData.
    ''' </summary>
    Private Sub chk_LogbookFilter_CheckedChanged(sender As Object, e As EventArgs) Handles chk_LogbookFilterNormal.CheckedChanged, chk_LogbookFilterInterlock.CheckedChanged, chk_LogbookFilterError.CheckedChanged, chk_LogbookFilterWarning.CheckedChanged
        ' Changes made before uc_Logbook_Shown succeeded do not rebuild the list.
        If bParentFormCompletelyLoaded Then
            GenerateLogBookList()
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the rows from lstLogBookData. Each entry with nonzero data whose type passes its
    ''' filter check box is added as its Integer index, highest index first. If no row results, a
    ''' single String.Empty placeholder is added and bListBoxIsStillEmpty is set, so the drawing and
    ''' selection handlers treat that row specially.
    ''' </summary>
    Friend Sub GenerateLogBookList()
        Dim iIterrator As Integer

        ' ----- Fill the list of logbook entries with the logbook content -----
        Cursor.Current = Cursors.WaitCursor
        ' With no stored entries the rows are left as they are; the count check below adds the
        ' placeholder only when the list box is empty.
        If lstLogBookData.Count > 0 Then
            ' ----- Clear list -----
            Me.fflb_LogbookEntries.Items.Clear()

            ' ----- Add new data -----
            For iIterrator = lstLogBookData.Count - 1 To 0 Step -1
                ' A data word of 0 marks an unused slot; such entries are stored but never listed,
                ' whatever the filters.
                If lstLogBookData.Item(iIterrator).iLB_EntryData = 0 Then
                    ' Do nothing - no entry
                Else
                    ' Example: entry 7 with type 2 is added as the integer 7 only while the
                    ' Warning box is checked.
                    Select Case lstLogBookData.Item(iIterrator).iLB_EntryType
                        Case 0
                            If chk_LogbookFilterNormal.Checked Then Me.fflb_LogbookEntries.Items.Add(iIterrator)
                        Case 1
                            If chk_LogbookFilterError.Checked Then Me.fflb_LogbookEntries.Items.Add(iIterrator)
                        Case 2
                            If chk_LogbookFilterWarning.Checked Then Me.fflb_LogbookEntries.Items.Add(iIterrator)
                        Case 3
                            If chk_LogbookFilterInterlock.Checked Then Me.fflb_LogbookEntries.Items.Add(iIterrator)
                        Case Else
                            ' Types outside 0 to 3, including the -1 the decoder assigns to
                            ' out-of-range types, bypass the filters and are listed whenever their
                            ' data is nonzero.
                            Me.fflb_LogbookEntries.Items.Add(iIterrator)
                    End Select
                End If
                ' Set on every pass, even when the entry was filtered out; the count check below
                ' restores True when nothing was added.
                bListBoxIsStillEmpty = False
            Next
        End If
        ' Example: three stored entries, all of type 1, with Error unchecked give zero rows, so
        ' the placeholder is added and DrawItem shows the filter hint instead of the download
        ' hint.
        If Me.fflb_LogbookEntries.Items.Count = 0 Then
            bListBoxIsStillEmpty = True
            Me.fflb_LogbookEntries.Items.Add(String.Empty)
        End If
        ' Invalidate forces a repaint so the owner-drawn rows reflect the new contents.
        Me.fflb_LogbookEntries.Invalidate()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows in lbl_Help how the four hex digits of the selected entry's data are laid out for its
    ''' type; other types clear the label.
    ''' </summary>
    Private Sub fflb_LogbookEntries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles fflb_LogbookEntries.SelectedIndexChanged
        Dim iTempIndex As Integer = fflb_LogbookEntries.SelectedIndex

        ' ----- Checks if everything is fine and logbook entry exists -----
        If iTempIndex < 0 Or bListBoxIsStillEmpty Then Exit Sub

        ' List items are the Integer indices added by GenerateLogBookList, so converting the item
        ' gives the position in lstLogBookData.
        Select Case lstLogBookData.Item(Convert.ToInt32(fflb_LogbookEntries.Items(iTempIndex))).iLB_EntryType
            Case 0 ' Normal
                lbl_Help.Text = "ddddH" & vbNewLine &
                                "dddd Data"
            Case 1 ' Error
                lbl_Help.Text = "umeeH" & vbNewLine &
                                "u  USINr" & vbNewLine &
                                "m  ModNr" & vbNewLine &
                                "ee ErrCode"
            Case 2 ' Warning
                lbl_Help.Text = "umbbH" & vbNewLine &
                                "u  USINr" & vbNewLine &
                                "m  ModNr" & vbNewLine &
                                "bb BitPos"
            Case 3 ' Interlock
                lbl_Help.Text = "umiiH" & vbNewLine &
                                "u USINr" & vbNewLine &
                                "m ModNr" & vbNewLine &
                                "ii InterlockBit"
            Case Else
                lbl_Help.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Paints one row. The placeholder row gets a bold hint chosen by whether any data is stored. A
    ''' real row gets a type color and text in columns at x 5, 55, 155, 295 and 835, separated by
    ''' lines at 50, 150, 290 and 830. Details for types 0 to 2 come from
    ''' FriendGlobal_sLogBookEncoder, given the low 7 bits of the data. Corrupted entries show their
    ''' text between &gt;&gt; and &lt;&lt;; a flag of 256 uses the stored file text.
    ''' </summary>
    Private Sub lb_LogBookEntries_DrawItem(ByVal sender As System.Object, _
                                               ByVal e As System.Windows.Forms.DrawItemEventArgs) _
                                               Handles fflb_LogbookEntries.DrawItem
        ' Despite its name, this brush fills the row background; all text is drawn with brushFore,
        ' the item's foreground color.
        Dim brushText As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Dim brushFore As New System.Drawing.SolidBrush(e.ForeColor)
        Dim iTempCounter As Integer

        Dim g As System.Drawing.Graphics = e.Graphics

        ' Draw Background Color and text. This is performed for every Index in the
        ' Listbox and the image size is the size of the full listbox.
        ' Selected Items and non selected ones will be drawn differently

        ' ----- Lets see if the entry is not available/loadable -----
        If e.Index = 0 And bListBoxIsStillEmpty Then
            ' A bold copy of the item font, disposed right after the hint is drawn.
            Dim fontBold As New Font(e.Font, FontStyle.Bold)
            ' An empty store means nothing was downloaded or loaded yet; otherwise entries exist
            ' but all were filtered out or had zero data.
            If lstLogBookData.Count = 0 Then
                ' ----- No data present to display -----
                g.DrawString("Click the ""Download logbook from MFU"" button or use ""Open logbook from file"" to open a logbook file.", _
                             fontBold, brushFore, 0, e.Bounds.Top)
            Else
                ' ----- No data displayed due to filter/search options -----
                g.DrawString("Due to filter settings, no entries are displayed.", _
                             fontBold, brushFore, 0, e.Bounds.Top)
            End If
            fontBold.Dispose()
        Else
            ' ----- The entry is available - display for example the element -----

            ' ----- Helpvariable iTempCounter, used for the 'lstLogBookData'-array -----
            iTempCounter = Convert.ToInt32(fflb_LogbookEntries.Items(e.Index))

            ' ----- Draw the selected background color -----
            Select Case lstLogBookData(iTempCounter).iLB_EntryType
                Case 0 ' Normal
                    brushText.Color = Color.FromArgb(255, 207, 237, 223)
                Case 1 ' Error
                    brushText.Color = Color.FromArgb(255, 235, 240, 164)
                Case 2 ' Warning
                    brushText.Color = Color.FromArgb(255, 193, 226, 253)
                Case 3 ' Interlock
                    brushText.Color = Color.FromArgb(255, 255, 128, 128)
                Case Else
                    ' ----- Same color as unselected item -----
                    brushText.Color = Color.FromArgb(255, 255, 255, 255)
            End Select
            ' e.State is never consulted, so selected rows get the same type color and no system
            ' highlight; corrupted entries are repainted white right after, losing the type color.
            e.Graphics.FillRectangle(brushText, e.Bounds)

            ' ----- Draw background accordingly to the status of the logbook entry -----
            If lstLogBookData.Item(iTempCounter).iEntryCorrupted <> 0 Then
                ' ----- Problem found: Change logbook background and color -----
                e.Graphics.FillRectangle(Brushes.White, e.Bounds)
            End If

            ' ----- Draw text of the item -----
            ' Entry-Number
            g.DrawString((iTempCounter + 1).ToString("00000"), e.Font, brushFore, 5, e.Bounds.Top) ' For normal purposes
            ' Type
            Select Case lstLogBookData(iTempCounter).iLB_EntryType
                Case 0 ' Normal
                    g.DrawString("0 / Normal", e.Font, brushFore, 55, e.Bounds.Top)
                Case 1 ' Error
                    g.DrawString("1 / Error", e.Font, brushFore, 55, e.Bounds.Top)
                Case 2 ' Warning
                    g.DrawString("2 / Warning", e.Font, brushFore, 55, e.Bounds.Top)
                Case 3 ' Interlock
                    g.DrawString("3 / Interlock", e.Font, brushFore, 55, e.Bounds.Top)
                Case Else
                    ' Codes outside 0 to 3, such as -1 from the decoder, are printed as the number
                    ' followed by the word unkown.
                    g.DrawString(lstLogBookData.Item(iTempCounter).iLB_EntryType.ToString("0") & " / unkown", e.Font, brushFore, 55, e.Bounds.Top)
            End Select

            ' Data
            g.DrawString(mod_Convert_LongToHexString(lstLogBookData.Item(iTempCounter).iLB_EntryData, 4) & "H", _
                         e.Font, brushFore, 155, e.Bounds.Top)

            ' Details
            If lstLogBookData.Item(iTempCounter).iLB_EntryType = 0 Then
                ' NORMAL
                If lstLogBookData.Item(iTempCounter).iEntryCorrupted = 256 Then
                    ' ----- The entry has not loaded properly -----
                    g.DrawString(">> " & lstLogBookData.Item(iTempCounter).sLB_EntryText & " <<", e.Font, brushFore, 295, e.Bounds.Top)
                ElseIf lstLogBookData.Item(iTempCounter).iEntryCorrupted <> 0 Then
                    ' ----- The entry has data but also iEntryCorrupted <> 0 -----
                    g.DrawString(">> " & mod_Functions_GenTextForCorruptedLogbookEntries(lstLogBookData.Item(iTempCounter).iEntryCorrupted) & " <<", e.Font, brushFore, 295, e.Bounds.Top)
                Else
                    ' ----- The entry is proper -----
                    g.DrawString(FriendGlobal_sLogBookEncoder(lstLogBookData.Item(iTempCounter).iLB_EntryType, (lstLogBookData.Item(iTempCounter).iLB_EntryData And &H7F)), e.Font, brushFore, 295, e.Bounds.Top)
                End If
            ElseIf lstLogBookData.Item(iTempCounter).iLB_EntryType = 1 Then
                ' ERROR
                If lstLogBookData.Item(iTempCounter).iEntryCorrupted = 256 Then
                    ' ----- The entry has not loaded properly -----
                    g.DrawString(">> " & lstLogBookData.Item(iTempCounter).sLB_EntryText & " <<", e.Font, brushFore, 295, e.Bounds.Top)
                ElseIf lstLogBookData.Item(iTempCounter).iEntryCorrupted <> 0 Then
                    ' ----- The entry has data but also iEntryCorrupted <> 0 -----
                    g.DrawString(">> " & mod_Functions_GenTextForCorruptedLogbookEntries(lstLogBookData.Item(iTempCounter).iEntryCorrupted) & " <<", e.Font, brushFore, 295, e.Bounds.Top)
                Else
                    ' ----- The entry is proper -----
                    g.DrawString(FriendGlobal_sLogBookEncoder(lstLogBookData.Item(iTempCounter).iLB_EntryType, (lstLogBookData.Item(iTempCounter).iLB_EntryData And &H7F)), e.Font, brushFore, 295, e.Bounds.Top)
                End If
            ElseIf lstLogBookData.Item(iTempCounter).iLB_EntryType = 2 Then
                ' WARNING
                If lstLogBookData.Item(iTempCounter).iEntryCorrupted = 256 Then
                    ' ----- The entry has not loaded properly -----
                    g.DrawString(">> " & lstLogBookData.Item(iTempCounter).sLB_EntryText & " <<", e.Font, brushFore, 295, e.Bounds.Top)
                ElseIf lstLogBookData.Item(iTempCounter).iEntryCorrupted <> 0 Then
                    ' ----- The entry has data but also iEntryCorrupted <> 0 -----
                    g.DrawString(">> " & mod_Functions_GenTextForCorruptedLogbookEntries(lstLogBookData.Item(iTempCounter).iEntryCorrupted) & " <<", e.Font, brushFore, 295, e.Bounds.Top)
                Else
                    ' ----- The entry is proper -----
                    g.DrawString(FriendGlobal_sLogBookEncoder(lstLogBookData.Item(iTempCounter).iLB_EntryType, (lstLogBookData.Item(iTempCounter).iLB_EntryData And &H7F)), e.Font, brushFore, 295, e.Bounds.Top)
                End If
            ElseIf lstLogBookData.Item(iTempCounter).iLB_EntryType = 3 Then
                ' INTERLOCK
                If lstLogBookData.Item(iTempCounter).iEntryCorrupted = 256 Then
                    ' ----- The entry has not loaded properly -----
                    g.DrawString(">> " & lstLogBookData.Item(iTempCounter).sLB_EntryText & " <<", e.Font, brushFore, 295, e.Bounds.Top)
                ElseIf lstLogBookData.Item(iTempCounter).iEntryCorrupted <> 0 Then
                    ' ----- The entry has data but also iEntryCorrupted <> 0 -----
                    g.DrawString(">> " & mod_Functions_GenTextForCorruptedLogbookEntries(lstLogBookData.Item(iTempCounter).iEntryCorrupted) & " <<", e.Font, brushFore, 295, e.Bounds.Top)
                Else
                    ' ----- The entry is proper -----
                    Dim sTempUSIModuleInterlock As String = String.Empty
                    ' The interlock detail splits the four-digit hex text of the data: first digit
                    ' USI, second digit module, last two digits bit number. Example: text 2310
                    ' gives USI 2, module 3 and interlock bit 16.
                    Dim iTempUSINr As Integer = Convert.ToInt32(mod_Convert_LongToHexString(lstLogBookData.Item(iTempCounter).iLB_EntryData, 4).Substring(0, 1), 16)
                    Dim iTempModuleNr As Integer = Convert.ToInt32(mod_Convert_LongToHexString(lstLogBookData.Item(iTempCounter).iLB_EntryData, 4).Substring(1, 1), 16)
                    Dim iTempInterlockBitNr As Integer = Convert.ToInt32(mod_Convert_LongToHexString(lstLogBookData.Item(iTempCounter).iLB_EntryData, 4).Substring(2, 2), 16)
                    ' A digit of F is shown as -1, matching the decoder, which accepts F in these
                    ' positions; example text F510 shows USI:-1 Module:5 Interlock bit:16.
                    If iTempUSINr = 15 Then iTempUSINr = -1
                    If iTempModuleNr = 15 Then iTempModuleNr = -1
                    sTempUSIModuleInterlock = "USI:" & iTempUSINr.ToString("0") _
                                            & " Module:" & iTempModuleNr.ToString("0") _
                                            & " Interlock bit:" & iTempInterlockBitNr.ToString("00")
                    g.DrawString("Interlock triggered " & sTempUSIModuleInterlock, e.Font, brushFore, 295, e.Bounds.Top)
                End If
            Else
                ' UNKOWN EXEPTION
                g.DrawString(">> Entry type undefined  <<", e.Font, brushFore, 295, e.Bounds.Top)
            End If

            ' Time & Date & Seperator
            g.DrawString(lstLogBookData.Item(iTempCounter).dateLBD_EntryTime.ToString("HH:mm:ss") & " / " & lstLogBookData.Item(iTempCounter).dateLBD_EntryTime.ToString("dd.MM.yyyy"), e.Font, brushFore, 835, e.Bounds.Top)

            ' Draw bottom line
            g.DrawLine(Pens.LightGray, 1, e.Bounds.Bottom - 1, e.Bounds.Right, e.Bounds.Bottom - 1)

            ' Seperator
            g.DrawLine(Pens.Gray, 50, e.Bounds.Top, 50, e.Bounds.Bottom)
            g.DrawLine(Pens.Gray, 150, e.Bounds.Top, 150, e.Bounds.Bottom)
            g.DrawLine(Pens.Gray, 290, e.Bounds.Top, 290, e.Bounds.Bottom)
            g.DrawLine(Pens.Gray, 830, e.Bounds.Top, 830, e.Bounds.Bottom)

        End If
        ' Both brushes are created for each row and disposed here, after either branch has drawn.
        brushText.Dispose()
        brushFore.Dispose()
        g = Nothing
    End Sub


    ''' <summary>
    ''' Parses a hex reply made of 16-character records into lstLogBookData, replacing both the
    ''' store and the shown rows. Each record yields a time stamp, a type and a 16-bit data word.
    ''' Range checks OR bit flags into iEntryCorrupted, and out-of-range date and time parts are
    ''' replaced so that a Date can be built. A trailing fragment shorter than 16 characters is
    ''' dropped, and the list is rebuilt at the end.
    ''' </summary>
    Friend Sub lb_Decode_FSP235_Reply(ByVal sDataToBeDecoded As String)
        ' ----- Decodes the answware of FSP235_Logbook -----
        Dim sTemp As String
        Dim iDayOfMonth As Integer, iMonthOfYear As Integer, iYearOfDateAndTime As Integer, _
            iHourOfDay As Integer, iMinuteOfHour As Integer, iSecondOfMinute As Integer, _
            iLBE_Type As Integer, iLBE_Data As Short, iEntryCorrupted As Integer
        ' Set once the user answers Yes; later corrupted records are still flagged and repaired
        ' but no longer prompt.
        Dim bSkipCorruptionRequest As Boolean = False
        ' Counts corrupted records, not flags: each record adds at most one, however many checks
        ' it fails.
        Dim iNumberOfCurruptedEntries As Integer = 0

        ' ----- Reset list to default value -----
        lstLogBookData.Clear()
        Me.fflb_LogbookEntries.Items.Clear()

        ' ----- Decode the complete message -----
        Do Until sDataToBeDecoded.Length < 16
            ' ----- Reset variables -----
            iEntryCorrupted = 0

            ' ----- 16 Bit data; Most relevant byte last -----
            sTemp = sDataToBeDecoded.Substring(0, 16)
            ' Consumes the record from the front; the loop stops when fewer than 16 characters
            ' remain, so empty input gives an empty store.
            sDataToBeDecoded = sDataToBeDecoded.Substring(16, sDataToBeDecoded.Length - 16)

            ' ----- Extract date and time inside the message (first 40 bits) -----
            iDayOfMonth = Convert.ToInt32((248 And Convert.ToInt64(sTemp.Substring(0, 2), 16)) / 2 ^ 3)
            ' The time fields straddle hex digits: day is the top 5 bits of digits 0-1, month bits
            ' 6..3 of digits 1-2, and year the low 7 bits of digits 2-3 plus 2000. Example: digits
            ' 0-1 of 50 give 0x50 And 0xF8 = 80, and 80 / 8 = day 10.
            iMonthOfYear = Convert.ToInt32((120 And Convert.ToInt64(sTemp.Substring(1, 2), 16)) / 2 ^ 3)
            ' Seven bits allow years up to 2127; the range check below flags anything past 2099.
            iYearOfDateAndTime = Convert.ToInt32((&H7F And Convert.ToInt64(sTemp.Substring(2, 2), 16)) + 2000)
            ' Hour is the top 5 bits of digits 4-5. Each masked value is an exact multiple of its
            ' divisor, so the Double division and Convert.ToInt32 yield whole numbers.
            iHourOfDay = Convert.ToInt32((248 And Convert.ToInt64(sTemp.Substring(4, 2), 16)) / 2 ^ 3)
            ' Minute is bits 6..1 of digits 5-6, giving 0 to 63.
            iMinuteOfHour = Convert.ToInt32((126 And Convert.ToInt64(sTemp.Substring(5, 2), 16)) / 2 ^ 1)
            ' Second is bits 8..3 of digits 6-8, giving 0 to 63; values above 59 are flagged
            ' later.
            iSecondOfMinute = Convert.ToInt32((504 And Convert.ToInt64(sTemp.Substring(6, 3), 16)) / 2 ^ 3)


            ' ----- Extract the informations (the reast of the message) -----
            iLBE_Type = Convert.ToInt32(sTemp.Substring(10, 2), 16)
            ' Type comes from digits 10-11 and data from digits 12-15; digit 9 is not read.
            ' Convert.ToInt16 with base 16 reads 8000 to FFFF as negative values, so FFFF becomes
            ' -1.
            iLBE_Data = Convert.ToInt16(sTemp.Substring(12, 4), 16)

            ' ----- Preliminary check of data - Range check -----
            Select Case iLBE_Type
                Case 0 ' Normal
                    Dim iData As Short = Convert.ToInt16(sTemp.Substring(14, 2), 16)
                    If iData < 0 Or iData > 255 Then
                        iEntryCorrupted = iEntryCorrupted Or &H4
                        iNumberOfCurruptedEntries += 1
                    End If
                ' For errors, the data digits are USI, module and a two-digit error code.
                Case 1 ' Error
                    Dim iUSINr_TempTest As Integer = Convert.ToInt32(sTemp.Substring(12, 1), 16), _
                        iModNr_TempTest As Integer = Convert.ToInt32(sTemp.Substring(13, 1), 16)
                    If iUSINr_TempTest = 15 Then iUSINr_TempTest = -1
                    If iModNr_TempTest = 15 Then iModNr_TempTest = -1
                    Dim iErrCode_TempTest As Integer = Convert.ToInt32(sTemp.Substring(14, 2), 16)
                    ' Example: code digits 80 give 128, which sets flag 8.
                    If iErrCode_TempTest > 127 Then
                        iEntryCorrupted = iEntryCorrupted Or &H8
                        iNumberOfCurruptedEntries += 1
                    End If
                ' Warning bit numbers above 32 set flag 10 hex; example digits 21 give 33, which
                ' is flagged.
                Case 2 ' Warning
                    Dim iBitNr_TempTest As Short = Convert.ToInt16(sTemp.Substring(14, 2), 16)
                    If iBitNr_TempTest < 0 Or iBitNr_TempTest > 32 Then
                        iEntryCorrupted = iEntryCorrupted Or &H10
                        iNumberOfCurruptedEntries += 1
                    End If
                Case 3 ' Interlock
                    Dim iUSINr_TempTest As Integer = Convert.ToInt32(sTemp.Substring(12, 1), 16), _
                        iModNr_TempTest As Integer = Convert.ToInt32(sTemp.Substring(13, 1), 16)
                    If iUSINr_TempTest = 15 Then iUSINr_TempTest = -1
                    If iModNr_TempTest = 15 Then iModNr_TempTest = -1
                    ' USI must be 0 to 11 and module 0 to 8, with F accepted as -1. Both branches
                    ' set flag 1 for a bad USI and flag 2 for a bad module, but the counter rises
                    ' only once. Example: data 5C00 has module C = 12, so flag 2 is set and the
                    ' count goes up by one.
                    If iUSINr_TempTest < -1 Or iUSINr_TempTest > 11 Then
                        iEntryCorrupted = iEntryCorrupted Or &H1
                        iNumberOfCurruptedEntries += 1
                        If iModNr_TempTest < -1 Or iModNr_TempTest > 8 Then
                            iEntryCorrupted = iEntryCorrupted Or &H2
                        End If
                    Else
                        If iModNr_TempTest < -1 Or iModNr_TempTest > 8 Then
                            iEntryCorrupted = iEntryCorrupted Or &H2
                            iNumberOfCurruptedEntries += 1
                            If iUSINr_TempTest < -1 Or iUSINr_TempTest > 11 Then
                                iEntryCorrupted = iEntryCorrupted Or &H1
                            End If
                        End If
                    End If
                Case Else
                    ' Any type other than 0 to 3 sets flag 20 hex; the repair step below then
                    ' replaces the type with -1.
                    iEntryCorrupted = iEntryCorrupted Or &H20
                    iNumberOfCurruptedEntries += 1
            End Select

            ' ----- Preliminary check of data and time - Range check -----
            If iDayOfMonth < 1 Or iDayOfMonth > 31 Or _
               iMonthOfYear < 1 Or iMonthOfYear > 12 Or _
               iYearOfDateAndTime < 2000 Or iYearOfDateAndTime > 2099 OrElse _
               iDayOfMonth > Date.DaysInMonth(iYearOfDateAndTime, iMonthOfYear) Then
                ' OrElse binds more loosely than Or, so DaysInMonth runs only when day, month and
                ' year are all in range, where it cannot throw; example: day 30 in month 2 fails
                ' only that last test. The counter rises only if no earlier check flagged this
                ' record.
                If iEntryCorrupted = 0 Then iNumberOfCurruptedEntries += 1
                iEntryCorrupted = iEntryCorrupted Or &H40
            End If

            ' ----- Preliminary check of data - Range check Type 1-----
            If iHourOfDay < 0 Or iHourOfDay > 23 Or _
               iMinuteOfHour < 0 Or iMinuteOfHour > 59 Or _
               iSecondOfMinute < 0 Or iSecondOfMinute > 59 Then
                ' Same counting rule as the date check, so a record failing type, date and time
                ' checks still counts once.
                If iEntryCorrupted = 0 Then iNumberOfCurruptedEntries += 1
                iEntryCorrupted = iEntryCorrupted Or &H80
            End If

            ' ----- Fix the broken part of timeanddate if needed for a proper display -----
            If iEntryCorrupted Then
                ' The Integer flags are used as a Boolean, so any nonzero value enters this block;
                ' the prompt repeats for each corrupted record until the user answers Yes.
                If bSkipCorruptionRequest = False Then
                    ' ----- Does the user want to skip all the upcoming corruptions -----
                    If ShowMessage.ShowMessage.ShowMsg("Found a corrupted entry inside the logbook: " & iDayOfMonth.ToString("00") & "." & iMonthOfYear.ToString("00") & "." & iYearOfDateAndTime.ToString("0000") & " " & iHourOfDay.ToString("00") & ":" & iMinuteOfHour.ToString("00") & ":" & iSecondOfMinute.ToString("00") & " - " & iLBE_Type.ToString("00") & " " & iLBE_Data.ToString("00"), "Would you like to skip futher curruption messages?", ShowMessage.ShowMsgImage.Image_Question, ShowMessage.ShowMsgButtons.Buttons_YesNo, ShowMessage.ShowMsgDefaultButton.DefaultButton_Second, "Corrupted logbook entry", "Microsoft Sans Serif", 8) = DialogResult.Yes Then
                        ' ----- Skip - Yes -----
                        bSkipCorruptionRequest = True
                    End If
                End If

                ' ----- Correct the broken day, month or year -----
                If iDayOfMonth < 1 Or iDayOfMonth > 31 Then iDayOfMonth = 1
                If iMonthOfYear < 1 Or iMonthOfYear > 12 Then iMonthOfYear = 1
                If iYearOfDateAndTime < 2000 Or iYearOfDateAndTime > 2099 Then iYearOfDateAndTime = 2000
                ' The year is repaired before this line, so DaysInMonth gets a valid year and
                ' month; a day past the month end, such as 31 in April, becomes 1.
                If iDayOfMonth > Date.DaysInMonth(iYearOfDateAndTime, iMonthOfYear) Then iDayOfMonth = 1

                ' ----- Correct the broken hour or minute or second -----
                If iHourOfDay < 0 Or iHourOfDay > 23 Then iHourOfDay = 0
                If iMinuteOfHour < 0 Or iMinuteOfHour > 59 Then iMinuteOfHour = 0
                If iSecondOfMinute < 0 Or iSecondOfMinute > 59 Then iSecondOfMinute = 0

                ' ----- Correct the broken type -----
                If iLBE_Type < 0 Or iLBE_Type > 3 Then
                    ' With -1 the stored type stays outside 0 to 3, so the list shows it
                    ' regardless of filters and DrawItem labels it unkown.
                    iLBE_Type = -1
                End If
            End If

            ' ----- Save the data in an array -----
            Dim lstTempLogBookData As New strct_LogBookData
            ' After the repairs, flagged records have every part in range, and unflagged records
            ' passed the same checks, so this constructor gets valid arguments.
            lstTempLogBookData.dateLBD_EntryTime = New Date(iYearOfDateAndTime, iMonthOfYear, iDayOfMonth, iHourOfDay, iMinuteOfHour, iSecondOfMinute)
            lstTempLogBookData.iLB_EntryType = iLBE_Type
            lstTempLogBookData.iLB_EntryData = iLBE_Data
            lstTempLogBookData.iEntryCorrupted = iEntryCorrupted
            lstLogBookData.Add(lstTempLogBookData)
        Loop
        ' One summary message follows the per-record prompts, even when the user chose to skip
        ' them.
        If iNumberOfCurruptedEntries > 0 Then
            ShowMessage.ShowMessage.ShowMsg("Found " & iNumberOfCurruptedEntries & " currupted entries inside the logbook!", ShowMessage.ShowMsgImage.Image_Error, "Curruptes logbook entries", "Microsoft Sans Serif", 8)
        End If

        ' ----- Generate the logbook entry list -----
        GenerateLogBookList()
    End Sub

    ''' <summary>
    ''' Reads an .xlog file sequentially and rebuilds lstLogBookData from its elements. Type, data,
    ''' text and date are gathered into one record, which is added when the TIME element is read, so
    ''' DATE must precede TIME in each entry; the last DATE read is reused. Text containing
    ''' corrupted sets the flag to 100 hex, which DrawItem shows with the stored text. The list is
    ''' reversed at the end.
    ''' </summary>
    Private Sub LoadLogbookFile(ByVal sFilePathAndName As String)
        ' ----- Open the logbook file and start to fill the list with data -----
        Dim sDate As String = String.Empty
        Dim lstTempLogBookData As New strct_LogBookData

        ' Using disposes the reader even when a read or conversion throws; the caller reports the
        ' exception.
        Using xmlLogbookReader As Xml.XmlReader = Xml.XmlReader.Create(sFilePathAndName)
        With xmlLogbookReader
            ' ----- Reset list to default value if not empty -----
            lstLogBookData.Clear()

            While .EOF = False
                ' ----- Read the XML node -----
                .Read()

                ' ----- Evaluate the XML node -----
                Select Case .Name
                    ' Entry numbers in the file are ignored; the displayed number comes from the
                    ' position in the list.
                    Case "LOGBOOK_ENTRY_NR" ' only for visual proposes in the XML file
                    Case "LOGBOOK_ENTRY_SPEC"
                        lstTempLogBookData.iLB_EntryType = .ReadElementContentAsLong()
                    Case "LOGBOOK_ENTRY_DATA"
                        lstTempLogBookData.iLB_EntryData = .ReadElementContentAsLong()
                    Case "LOGBOOK_ENTRY_TEXT"
                        Dim sTempText As String = .ReadElementString()
                        ' A case-sensitive match on the word corrupted; for any other text only
                        ' the flag is cleared and the text is not kept.
                        If sTempText.Contains("corrupted") Then
                            ' ----- Entry corrupted -----
                            lstTempLogBookData.iEntryCorrupted = &H100
                            lstTempLogBookData.sLB_EntryText = sTempText
                        Else
                            ' ----- Entry not corrupted -----
                            lstTempLogBookData.iEntryCorrupted = &H0
                        End If
                    Case "LOGBOOK_ENTRY_DATE"
                        sDate = .ReadElementString()
                    Case "LOGBOOK_ENTRY_TIME"
                        ' The time and date strings are joined and parsed by CDate, which follows
                        ' the current culture's date and time formats.
                        lstTempLogBookData.dateLBD_EntryTime = CDate(.ReadElementString() & " " & sDate)

                        ' ----- Add the data -----
                        lstLogBookData.Add(lstTempLogBookData)
                End Select
            End While
            .Close()
        End With
        End Using

        ' ----- Reverse the data (newest first) -----
        lstLogBookData.Reverse()
    End Sub

    ''' <summary>
    ''' Handles every forwarded read reply but decodes only one for USI 0, module 0 and FSP 235
    ''' while the control has a parent. Decoding also requires that converting FSP235_SW_Logbook
    ''' gives that same number. Exceptions from decoding, such as malformed hex, are shown as a
    ''' message instead of reaching the raiser.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        Try
            ' ----- Evaluates only if the control has a parent and the reply is FSP235 of USI 0 / module 0 -----
            If Me.Parent IsNot Nothing And e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = 235 Then
                Select Case e.iFSP
                    Case mod_Convert_FSPStringIntoInteger("FSP235_SW_Logbook")
                        lb_Decode_FSP235_Reply(e.sData)
                End Select
            End If
        Catch ex As Exception
            ShowMessage.ShowMessage.ShowMsg(ex, "uc_MFULogbook - EvaluateResponseOfReadFSPxx_Event -> FSP235_SW_Logbook", ShowMessage.ShowMsgImage.Image_Error)
        End Try
    End Sub
End Class
End Namespace
