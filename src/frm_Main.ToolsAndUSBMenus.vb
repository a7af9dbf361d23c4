' Handles frm_Main's Tools and USB menus. The Tools side exports the interlock entries of the open
' module forms as a CSV list. It also makes an ACU_PARA text file by letting
' frm_Main_WriteIntoUSBSendBuffer write frames into a file, instead of the USB buffer, while
' bGeneratingPARATextFile is set. It opens each tool form as a single instance and sends a hex
' file as one write request. The USB side finds devices and connects the selected one, then runs a
' BackgroundWorker that drains a ring buffer of outgoing frames filled on the UI thread, cuts
' incoming bytes into STX…ETX frames and hands each one back to the UI thread for decoding. The
' ring indexes, the diagnostic log entries and the log status are shared between the UI thread and
' the worker under BlockLock, and bFT_DeviceOpen follows the connection until RunWorkerCompleted
' clears it. A connect needs a search and a list selection first, because FT_Open uses the
' selected list index, and the sending buffer is emptied before the worker starts.
#Region " Imports "

Imports System
Imports System.IO.Ports
Imports System.Text
Imports System.ComponentModel
Imports System.Drawing

Imports ZedGraph
Imports NationalInstruments
Imports NationalInstruments.NI4882
Imports System.Reflection
Imports System.Net.Sockets
Imports System.Data.OleDb
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports System.Windows
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Linq

Imports ACU_Controls
Imports ACU_Controls.GlobaleElemente
Imports ACU_Controls.USIComInterpretation

Imports Power_Config_Advanced.mod_Variables.ProjectWideVariables

#End Region ' Imports

Namespace Power_Config_Advanced
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

#Region " Events section"
    ' Forms
#End Region

    ''' <summary>
    ''' One row of the interlock list file that Tools>Interlock List Generator writes.
    ''' </summary>
    Private Structure struct_InterlocksData
        ''' <summary>
        ''' Every field except the in-use flag holds text ready for the CSV line. The USI and module
        ''' numbers are two digits wide, and the bit counters are plain numbers that get their
        ''' square brackets only when written out.
        ''' </summary>
        Dim sGlobaleInterlockBitCounter As String
        Dim sModuleName As String
        Dim sUSINr As String
        Dim sModuelNr As String
        Dim sModuleInterlockBitCounter As String
        ''' <summary>
        ''' Holds the text from GlobaleElemente.f_sConvertInterlockFormTypeToString for a real
        ''' entry, or "-" on the rows that only fill up a byte.
        ''' </summary>
        Dim sInterlockType As String
        Dim sInterlockName As String
        Dim sInterlockTFTDisplayedName As String
        ''' <summary>
        ''' Written as True or False through CType to String; it is False on every filler row.
        ''' </summary>
        Dim bInterlockBitIsInUse As Boolean
    End Structure

    ''' <summary>
    ''' Builds the interlock list once a CSV file is chosen. It walks USI numbers 0 to 10 and module
    ''' numbers 0 to 8, reads every entry of every interlock list control found on a module form,
    ''' and pads each control's entries up to a whole byte. It then writes a header, a column line,
    ''' one line per collected row and a footer. Cancelling the dialog writes nothing and keeps the
    ''' stored folder as it was.
    ''' </summary>
    Private Sub mnuTools_InterlockListGenerator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_InterlockListGenerator.Click
        Dim fixedForm As Form
        Dim iNumberOfInterlockListEntriesOfAComponent As Integer
        Dim iGlobaleInterlockCounter As Integer
        ' Dimensioned with upper bound 1024, so it holds 1025 rows (indexes 0 to 1024), filler
        ' rows included; the running counter indexes it directly.
        Dim strctInterlocksData(1024) As struct_InterlocksData
        Dim saveFileDialog As New SaveFileDialog

        ' Counts every row, real or filler, across all forms. It is always the next free index
        ' and, at the end, the number of lines written.
        iGlobaleInterlockCounter = 0

        ' An empty stored path means no folder was kept yet, so the default folder under My
        ' Documents is used and created when missing; otherwise the folder of the last saved list
        ' is offered.
        If Not sInterlockListFile_Path = String.Empty Then
        Else
            sInterlockListFile_Path = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            sInterlockListFile_Path = IO.Path.Combine(sInterlockListFile_Path, "PowerConfigAdvanced\InterlockListFiles")
            If Not IO.Directory.Exists(sInterlockListFile_Path) Then
                IO.Directory.CreateDirectory(sInterlockListFile_Path)
            End If
        End If

        saveFileDialog.InitialDirectory = sInterlockListFile_Path
        ' The suggested name joins a fixed prefix, the text from
        ' mod_Functions_SuggestionForFileName and the current time in dd-MM-yyyy_HH-mm-ss form,
        ' which avoids the colons and slashes that file names may not contain.
        saveFileDialog.FileName = "InterlockListFile" & "_" & mod_Functions_SuggestionForFileName() & "_" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".csv"
        saveFileDialog.Filter = "csv Files (*.csv)|*.csv|All Files (*.*)|*.*"

        If saveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' 11 USI numbers times 9 module numbers are tried; pairs for which
            ' mod_Functions_FormSelect returns Nothing are skipped.
            For iFormCounter As Integer = 0 To 10
                For iSubFormCounter As Integer = 0 To 8
                    fixedForm = mod_Functions_FormSelect(iFormCounter, iSubFormCounter)

                    If Not fixedForm Is Nothing Then
                        ' Only this nesting is searched: a TabControl placed directly on the form,
                        ' its TabPages, and the controls placed directly on those pages. Interlock
                        ' controls inside panels or group boxes on a page are not reached.
                        For Each ctlTabControl As Control In fixedForm.Controls
                            If TypeOf ctlTabControl Is TabControl Then
                                For Each ctlTabPage As Control In ctlTabControl.Controls
                                    If TypeOf ctlTabPage Is TabPage Then
                                        For Each tmpControl As Control In ctlTabPage.Controls
                                            ' The three interlock control types are read the same
                                            ' way. They differ only in their class and, for the
                                            ' two VII types, in the -1 passed to
                                            ' ReadInterlockDataFromInterlockList.
                                            If TypeOf tmpControl Is InterlocklistControl Then
                                                iNumberOfInterlockListEntriesOfAComponent = CType(tmpControl, InterlocklistControl).piNumberOfInterlockListEntries
                                                For iInterlockListEntriesIndex As Integer = 0 To iNumberOfInterlockListEntriesOfAComponent - 1
                                                    ' The bit index is set before the read and the
                                                    ' properties are taken only after it, so each row
                                                    ' carries the values read for that one index.
                                                    CType(tmpControl, InterlocklistControl).piInterlockBitIndex = iInterlockListEntriesIndex
                                                    CType(tmpControl, InterlocklistControl).ReadInterlockDataFromInterlockList()
                                                    ' The module name goes only on a control's first
                                                    ' row, so the file shows it once at the head of each
                                                    ' block and leaves the field empty below.
                                                    If iInterlockListEntriesIndex = 0 Then
                                                        ' Takes the form name up to two characters before
                                                        ' the first dash. For example, "PSU -A" has its dash
                                                        ' at index 4 and gives the first 3 characters,
                                                        ' "PSU". The name must contain a dash at index 1 or
                                                        ' later, otherwise Substring gets a negative length
                                                        ' and throws.
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleName = fixedForm.Name.Substring(0, fixedForm.Name.IndexOf("-") - 1)
                                                    Else
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleName = ""
                                                    End If
                                                    ' The global number always equals the row index, so
                                                    ' it runs 0, 1, 2 … without gaps over real and
                                                    ' filler rows alike.
                                                    strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                    ' Two-digit text, for example USI 3 gives "03"; the
                                                    ' module number below is formatted the same way.
                                                    strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                    strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                    ' The bit number within this control, counted from 0
                                                    ' for its first entry.
                                                    strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = GlobaleElemente.f_sConvertInterlockFormTypeToString(CType(tmpControl, InterlocklistControl).piInterlockType)
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = CType(tmpControl, InterlocklistControl).psInterlockName
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = CType(tmpControl, InterlocklistControl).psInterlockTFTDisplayedName
                                                    strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = CType(tmpControl, InterlocklistControl).pbInterlockBitIsInUse
                                                    iGlobaleInterlockCounter += 1
                                                Next
                                            ElseIf TypeOf tmpControl Is InterlocklistControlVII Then
                                                iNumberOfInterlockListEntriesOfAComponent = CType(tmpControl, InterlocklistControlVII).piNumberOfInterlockListEntries
                                                For iInterlockListEntriesIndex As Integer = 0 To iNumberOfInterlockListEntriesOfAComponent - 1
                                                    CType(tmpControl, InterlocklistControlVII).piInterlockBitIndex = iInterlockListEntriesIndex
                                                    CType(tmpControl, InterlocklistControlVII).ReadInterlockDataFromInterlockList(-1)
                                                    If iInterlockListEntriesIndex = 0 Then
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleName = fixedForm.Name.Substring(0, fixedForm.Name.IndexOf("-") - 1)
                                                    Else
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleName = ""
                                                    End If
                                                    strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                    strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                    strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                    strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = GlobaleElemente.f_sConvertInterlockFormTypeToString(CType(tmpControl, InterlocklistControlVII).piInterlockType)
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = CType(tmpControl, InterlocklistControlVII).psInterlockName
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = CType(tmpControl, InterlocklistControlVII).psInterlockTFTDisplayedName
                                                    strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = CType(tmpControl, InterlocklistControlVII).pbInterlockBitIsInUse
                                                    iGlobaleInterlockCounter += 1
                                                Next
                                            ElseIf TypeOf tmpControl Is InterlocklistControlVII_7_1 Then
                                                iNumberOfInterlockListEntriesOfAComponent = CType(tmpControl, InterlocklistControlVII_7_1).piNumberOfInterlockListEntries
                                                For iInterlockListEntriesIndex As Integer = 0 To iNumberOfInterlockListEntriesOfAComponent - 1
                                                    CType(tmpControl, InterlocklistControlVII_7_1).piInterlockBitIndex = iInterlockListEntriesIndex
                                                    CType(tmpControl, InterlocklistControlVII_7_1).ReadInterlockDataFromInterlockList(-1)
                                                    If iInterlockListEntriesIndex = 0 Then
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleName = fixedForm.Name.Substring(0, fixedForm.Name.IndexOf("-") - 1)
                                                    Else
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleName = ""
                                                    End If
                                                    strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                    strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                    strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                    strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = GlobaleElemente.f_sConvertInterlockFormTypeToString(CType(tmpControl, InterlocklistControlVII_7_1).piInterlockType)
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = CType(tmpControl, InterlocklistControlVII_7_1).psInterlockName
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = CType(tmpControl, InterlocklistControlVII_7_1).psInterlockTFTDisplayedName
                                                    strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = CType(tmpControl, InterlocklistControlVII_7_1).pbInterlockBitIsInUse
                                                    iGlobaleInterlockCounter += 1
                                                Next
                                            End If
                                            ' Add in the strctInterlocksData() the unexisting interlocks to complete at least one byte
                                            Select Case iGlobaleInterlockCounter Mod 8
                                                ' A multiple of eight needs no filler. This is also
                                                ' the case after any control that added no rows, so
                                                ' non-interlock controls on a page change nothing
                                                ' here.
                                                Case 0
                                                ' A remainder r leaves 8 − r bits of the byte empty,
                                                ' and they are filled with placeholder rows whose
                                                ' module bit numbers run from r to 7. For example,
                                                ' 13 rows give r = 5 and filler rows 13, 14 and 15
                                                ' with bit numbers 5, 6 and 7, bringing the counter
                                                ' to 16.
                                                Case 1
                                                    For iInterlockListEntriesIndex As Integer = 1 To 7
                                                        ' Filler rows set no module name; that field keeps
                                                        ' its default Nothing and is written as an empty
                                                        ' column.
                                                        strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                        ' A dash marks the type, name and displayed name of
                                                        ' a bit that carries no interlock.
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = False
                                                        iGlobaleInterlockCounter += 1
                                                    Next
                                                Case 2
                                                    For iInterlockListEntriesIndex As Integer = 2 To 7
                                                        strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = False
                                                        iGlobaleInterlockCounter += 1
                                                    Next
                                                Case 3
                                                    For iInterlockListEntriesIndex As Integer = 3 To 7
                                                        strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = False
                                                        iGlobaleInterlockCounter += 1
                                                    Next
                                                Case 4
                                                    For iInterlockListEntriesIndex As Integer = 4 To 7
                                                        strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = False
                                                        iGlobaleInterlockCounter += 1
                                                    Next
                                                Case 5
                                                    For iInterlockListEntriesIndex As Integer = 5 To 7
                                                        strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = False
                                                        iGlobaleInterlockCounter += 1
                                                    Next
                                                Case 6
                                                    For iInterlockListEntriesIndex As Integer = 6 To 7
                                                        strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                        strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = "-"
                                                        strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = False
                                                        iGlobaleInterlockCounter += 1
                                                    Next
                                                Case 7
                                                    ' Only bit 7 is missing, so no loop is needed; the
                                                    ' local variable keeps the bit-number line the same
                                                    ' as in the other cases.
                                                    Dim iInterlockListEntriesIndex As Integer = 7
                                                    strctInterlocksData(iGlobaleInterlockCounter).sGlobaleInterlockBitCounter = iGlobaleInterlockCounter.ToString
                                                    strctInterlocksData(iGlobaleInterlockCounter).sUSINr = iFormCounter.ToString("00")
                                                    strctInterlocksData(iGlobaleInterlockCounter).sModuelNr = iSubFormCounter.ToString("00")
                                                    strctInterlocksData(iGlobaleInterlockCounter).sModuleInterlockBitCounter = iInterlockListEntriesIndex.ToString
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockType = "-"
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockName = "-"
                                                    strctInterlocksData(iGlobaleInterlockCounter).sInterlockTFTDisplayedName = "-"
                                                    strctInterlocksData(iGlobaleInterlockCounter).bInterlockBitIsInUse = False
                                                    iGlobaleInterlockCounter += 1
                                                ' Not reached, as the counter never goes negative
                                                ' and so Mod 8 always gives 0 to 7.
                                                Case Else
                                            End Select
                                        Next
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            Next

            ' Create a file to write to.
            Dim fsGlobal As System.IO.FileStream = System.IO.File.Create(saveFileDialog.FileName)

            ' The title, column line and all rows are written under BlockLock, the lock that the
            ' USB worker and the diagnostic log also take in this class, so their locked steps
            ' wait until the rows are out.
            SyncLock BlockLock
                ' The title names the configuration file by its file name only, without folder, in
                ' double quotes (Chr(34)).
                AddTextToFile(fsGlobal, "Power Config Advanced Interlock list file" & vbLf &
                              "Generated from " & Chr(34) & System.IO.Path.GetFileName(sXPC7File_PathAndName) & Chr(34) & " configuration file." & vbLf &
                              "=============================================" & vbLf)

                ' Eight semicolon-separated columns, in the same order as the fields written for
                ' each row below.
                AddTextToFile(fsGlobal, "Global interlock bit number" & ";" &
                                        "Module name" & ";" &
                                        "USI number" & ";" &
                                        "Module number" & ";" &
                                        "Module interlock bit number" & ";" &
                                        "Interlock type" & ";" &
                                        "Interlock name on TFT displayed" & ";" &
                                        "Interlock in use" & vbLf)

                ' Writes exactly iGlobaleInterlockCounter lines, the rows filled above; array
                ' entries beyond them are left untouched.
                For iTextLine As Integer = 0 To iGlobaleInterlockCounter - 1
                    ' Both bit numbers are put in square brackets, for example "[16]", and the
                    ' in-use flag becomes True or False.
                    AddTextToFile(fsGlobal, "[" & strctInterlocksData(iTextLine).sGlobaleInterlockBitCounter & "]" & ";" &
                                            strctInterlocksData(iTextLine).sModuleName & ";" &
                                            strctInterlocksData(iTextLine).sUSINr & ";" &
                                            strctInterlocksData(iTextLine).sModuelNr & ";" &
                                            "[" & strctInterlocksData(iTextLine).sModuleInterlockBitCounter & "]" & ";" &
                                            strctInterlocksData(iTextLine).sInterlockType & ";" &
                                            strctInterlocksData(iTextLine).sInterlockTFTDisplayedName & ";" &
                                            CType(strctInterlocksData(iTextLine).bInterlockBitIsInUse, String) & vbLf)
                Next
            End SyncLock

            AddTextToFile(fsGlobal, "=============================================" & Environment.NewLine &
                            "END OF FILE" & Environment.NewLine)
            ' Closing the stream flushes the written text to the file and releases it for other
            ' programs.
            fsGlobal.Close()


            ' The chosen folder is kept so that the next export's dialog starts there.
            sInterlockListFile_Path = IO.Path.GetDirectoryName(saveFileDialog.FileName)

            ShowMessage.ShowMessage.ShowMsg("Interlock file has been saved succesfully.", ShowMessage.ShowMsgImage.Info, "File saved.", "Microsoft Sans Serif", 8)
        End If
    End Sub
    ''' <summary>
    ''' Makes an ACU_PARA text file, but only while the form for USI 0, module 0 is open. While
    ''' bGeneratingPARATextFile is set, every frame that reaches frm_Main_WriteIntoUSBSendBuffer
    ''' during SendParameters(False) becomes one line of the chosen file instead of a USB frame.
    ''' </summary>
    Private Sub mnuTools_ACU_PARATextFileGenerator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_ACU_PARATextFileGenerator.Click
        Dim saveFileDialog As New SaveFileDialog

        ' Without form (0, 0) the message below asks for it, and no dialog is shown and no file is
        ' written.
        If mod_Functions_FormIsOpened(0, 0) = True Then
            ' Same folder choice as the interlock list: the stored folder, or else the default one
            ' under My Documents, created when missing.
            If Not sParameterFiles_Path = String.Empty Then
            Else
                sParameterFiles_Path = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                sParameterFiles_Path = IO.Path.Combine(sParameterFiles_Path, "PowerConfigAdvanced\ParameterFiles")
                If Not IO.Directory.Exists(sParameterFiles_Path) Then
                    IO.Directory.CreateDirectory(sParameterFiles_Path)
                End If
            End If

            saveFileDialog.InitialDirectory = sParameterFiles_Path
            saveFileDialog.FileName = "ACU_PARA" & "_" & mod_Functions_SuggestionForFileName() & "_" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".TXT"
            saveFileDialog.Filter = "txt Files (*.txt)|*.txt|All Files (*.*)|*.*"

            ' Cleared before the dialog so that frames sent while the dialog is open still go to
            ' the USB sending buffer.
            SyncLock BlockLock
                bGeneratingPARATextFile = False
            End SyncLock

            If saveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' The flag is set and the file created before SendParameters runs, and the flag is
                ' cleared only after the stream is closed, so every frame of that call lands in
                ' the file. The worker's BlockLock sections wait for the whole run.
                SyncLock BlockLock
                    bGeneratingPARATextFile = True
                    FriendClass_fsGlobal_PARA = System.IO.File.Create(saveFileDialog.FileName)

                    SendParameters(False)

                    ' Steps the progress bar form through every value from 0 to piMaxValue,
                    ' leaving it at its maximum once the file is written.
                    For iLoopcycles As Integer = 0 To frm_MainProgressBar_evts.piMaxValue
                        frm_MainProgressBar_evts.piCurrentValue = iLoopcycles
                    Next

                    ' Closing flushes all frame lines to the file before the message below reports
                    ' it.
                    FriendClass_fsGlobal_PARA.Close()

                    bGeneratingPARATextFile = False
                End SyncLock

                ShowMessage.ShowMessage.ShowMsg("An ACU_PARA.TXT file was created.", ShowMessage.ShowMsgButtons.Ok, "Creating ACU_PARA.TXT file", ShowMessage.ShowMsgImage.Info)
                ' Kept so that the next ACU_PARA dialog opens in the same folder.
                sParameterFiles_Path = IO.Path.GetDirectoryName(saveFileDialog.FileName)
            End If
        Else
            ShowMessage.ShowMessage.ShowMsg("At least an MFU form has to be open first.", ShowMessage.ShowMsgImage.Info, "Open an MFU form first.", "Microsoft Sans Serif", 8)
        End If
    End Sub
#Region "Tools part"
    ''' <summary>
    ''' Same single-instance pattern as the other tool menus here. The field holds the open form,
    ''' Name is set to the text passed to Class_Forms_BringFormToFront, and a second click only
    ''' brings the open window to the front.
    ''' </summary>
    Private Sub mnuTools_QRCodeGenerator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_QRCodeGenerator.Click
        If frm_QR_CodeGen_evts Is Nothing Then
            ' Create a new instance of the form if it does not exist.
            frm_QR_CodeGen_evts = New frm_QR_CodeGen()
            Me.frm_QR_CodeGen_evts.Text = "QR-Code Generator"
            Me.frm_QR_CodeGen_evts.Name = "frm_QR_CodeGen"
            frm_QR_CodeGen_evts.Show()
        End If
        GenericPCAClass.Class_Forms_BringFormToFront("frm_QR_CodeGen")
    End Sub
    Private Sub frm_QR_CodeGen_evts_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_QR_CodeGen_evts.FormClosed
        ' Clearing the field lets the next menu click build a new form instead of reusing the
        ' closed one.
        frm_QR_CodeGen_evts = Nothing
    End Sub
    Private Sub mnuTools_GPIBInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_GPIBInterface.Click
        If frm_GPIBInterface_evts Is Nothing Then
            ' The wait cursor is shown while the GPIB form is created and shown.
            Cursor.Current = Cursors.WaitCursor
            ' Create a new instance of the form if it does not exist.
            frm_GPIBInterface_evts = New frm_GPIBInterface()
            Me.frm_GPIBInterface_evts.Text = "GPIB Interface"
            Me.frm_GPIBInterface_evts.Name = "frm_GPIBInterface"
            frm_GPIBInterface_evts.Show()
        End If
        GenericPCAClass.Class_Forms_BringFormToFront("frm_GPIBInterface")
    End Sub
    Private Sub frm_GPIBInterface_evts_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_GPIBInterface_evts.FormClosed
        ' Same reset as for the QR code form, so a later click opens a fresh GPIB form.
        frm_GPIBInterface_evts = Nothing
    End Sub
    Private Sub mnuTools_FieldCalibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_FieldCalibration.Click
        If frm_FieldCalibration_evts Is Nothing Then
            ' Create a new instance of the form if it does not exist.
            frm_FieldCalibration_evts = New frm_FieldCalibration()
            Me.frm_FieldCalibration_evts.Text = "Field Calibration"
            Me.frm_FieldCalibration_evts.Name = "frm_FieldCalibration"
            frm_FieldCalibration_evts.Show()
        End If
        GenericPCAClass.Class_Forms_BringFormToFront("frm_FieldCalibration")
    End Sub
    Private Sub frm_FieldCalibration_evts_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_FieldCalibration_evts.FormClosed
        frm_FieldCalibration_evts = Nothing
    End Sub
    Private Sub mnuTools_DecryptXREPFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_DecryptXREPFile.Click
        If frm_DecryptXREPFile_evts Is Nothing Then
            ' Create a new instance of the form if it does not exist.
            frm_DecryptXREPFile_evts = New frm_DecryptXREPFile()
            Me.frm_DecryptXREPFile_evts.Text = "Decrypt XREP File"
            Me.frm_DecryptXREPFile_evts.Name = "frm_DecryptXREPFile"
            frm_DecryptXREPFile_evts.Show()
        End If
        GenericPCAClass.Class_Forms_BringFormToFront("frm_DecryptXREPFile")
    End Sub
    Private Sub frm_DecryptXREPFile_evts_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_DecryptXREPFile_evts.FormClosed
        frm_DecryptXREPFile_evts = Nothing
    End Sub
    Private Sub mnuTools_ExciteSPIModules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_ExciteSPIModules.Click
        If frm_ExciteSPIModules_evts Is Nothing Then
            ' Create a new instance of the form if it does not exist.
            frm_ExciteSPIModules_evts = New frm_ExciteSPIModules()
            Me.frm_ExciteSPIModules_evts.Text = "Excite SPI Modules"
            Me.frm_ExciteSPIModules_evts.Name = "frm_ExciteSPIModules"
            frm_ExciteSPIModules_evts.Show()
        End If
        GenericPCAClass.Class_Forms_BringFormToFront("frm_ExciteSPIModules")
    End Sub
    Private Sub frm_ExciteSPIModules_evts_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_ExciteSPIModules_evts.FormClosed
        frm_ExciteSPIModules_evts = Nothing
    End Sub
    ''' <summary>
    ''' Sends a chosen hex file as one write request. The whole file text becomes the data of a WR
    ''' frame to USI 0, module 0, FSP226, with its checksum appended by
    ''' frm_Main_WriteIntoUSBSendBuffer. The toolbar button does the same as the menu item.
    ''' </summary>
    Private Sub mnuTools_SendFGHexFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTools_SendFGHexFile.Click, ToolStripButton1.Click
        Dim OpenFileDialog As New OpenFileDialog
        Dim strFile_PathAndName As String = String.Empty
        Dim strHexFileData As String = String.Empty

        OpenFileDialog.Filter = "HEX files (*.hex)|*.hex|All files (*.*)|*.*"
        OpenFileDialog.InitialDirectory = "C:\Users\Operator\Documents\PowerConfigAdvanced\FGEditor\HEXFiles"
        If OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            strFile_PathAndName = OpenFileDialog.FileName
            ' The file is read as UTF-8 text in one piece, so a large file becomes one long frame
            ' in a single slot of the sending buffer.
            strHexFileData = System.IO.File.ReadAllText(strFile_PathAndName, System.Text.Encoding.UTF8)
            '----------------------------------------------------
            '           Send data to USB module
            '----------------------------------------------------
            frm_Main_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", 0, 0, "FSP226", strHexFileData))
        End If
    End Sub
    Private Sub PathToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PathToolStripMenuItem.Click
        If frm_Directories_evts Is Nothing Then
            ' Create a new instance of the form if it does not exist.
            frm_Directories_evts = New frm_Directories()
            Me.frm_Directories_evts.Text = "frm_Directories_evts"
            Me.frm_Directories_evts.Name = "frm_Directories_evts"
            frm_Directories_evts.Show()
        End If
        GenericPCAClass.Class_Forms_BringFormToFront("frm_Directories")
    End Sub
    Private Sub frm_Directories_evts_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles frm_Directories_evts.FormClosed
        frm_Directories_evts = Nothing
    End Sub
#End Region ' Tools part

#Region "USB part"
    ''' <summary>
    ''' Fills the device list with one "description &lt;-&gt; serial number" entry per device, in
    ''' device index order, after clearing the selection globals and the old entries. The list index
    ''' of an entry later becomes FT_Device_ID.
    ''' </summary>
    Private Sub mnuUSBSearchForUSBDevicesItem_Click(sender As Object, e As EventArgs) Handles mnuUSB_SearchForUSBDevices.Click
        Dim ftCE As Integer
        ' 64-character buffers the driver writes into. The text it returns ends at a null
        ' character, which the Substring calls below need to find.
        Dim strDescription As String = New String(" "c, 64)
        Dim strSerialNumber As String = New String(" "c, 64)

        FT_Description = ""
        FT_Serial_Number = ""
        FT_Device_ID = 0
        mnuUSBcbo_USBFoundDevicesList.Items.Clear()

        ' A non-zero return means failure: only sFT_Message is set, and the list stays empty with
        ' nothing selected.
        If Not FT_GetNumberOfDevices(ftCE, vbNullChar, Int32.MinValue) = 0 Then
            sFT_Message = "Unable to count FDTI devices"
        Else
            Dim ftcb As Integer
            ' ftCE first holds the device count, then is reused as the index 0 to count − 1 while
            ' ftcb keeps the count.
            If ftCE > 0 Then
                ' do for all available devices
                ftcb = ftCE
                ftCE = 0
                ' For each index, the first call reads the description and the second the serial
                ' number. A failure in either sets sFT_Message and skips that device without an
                ' entry, and the loop goes on with the next index.
                While ftCE < ftcb
                    ' retrieve device description
                    If Not FT_GetDeviceString(ftCE, strDescription, &H40000002) = 0 Then
                        sFT_Message = "Reading device description failed"
                    Else
                        If Not FT_GetDeviceString(ftCE, strSerialNumber, &H40000001) = 0 Then
                            sFT_Message = "Reading device serial number failed"
                        Else
                            Dim strFoundItem As String
                            ' Keeps the text before the first null in each buffer; for example,
                            ' description "Dev" and serial "1234" give "Dev <-> 1234".
                            ' SelectedIndexChanged splits on that separator.
                            strFoundItem = strDescription.Substring(0, strDescription.IndexOf(CChar(vbNullChar))) & " <-> " & strSerialNumber.Substring(0, strSerialNumber.IndexOf(CChar(vbNullChar)))
                            mnuUSBcbo_USBFoundDevicesList.Items.Add(strFoundItem)
                        End If
                    End If
                    ftCE += 1
                End While
            Else
                ' Selecting the placeholder raises SelectedIndexChanged, which recognises its text
                ' and leaves the selection globals empty, so a connect try stops at the empty
                ' FT_Description.
                mnuUSBcbo_USBFoundDevicesList.Items.Add("No USB devices available")
                mnuUSBcbo_USBFoundDevicesList.SelectedIndex = 0
                sFT_Message = "No USB devices available"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Splits the chosen entry back into description and serial number and takes its list index as
    ''' FT_Device_ID, the index FT_Open uses. An empty text or the placeholder clears all three.
    ''' </summary>
    Private Sub mnu_cboUSBFoundDevicesList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles mnuUSBcbo_USBFoundDevicesList.SelectedIndexChanged
        If Not mnuUSBcbo_USBFoundDevicesList.Text = "" And Not mnuUSBcbo_USBFoundDevicesList.Text = "No USB devices available" Then
            ' The description is everything before the first " <-> ".
            FT_Description = mnuUSBcbo_USBFoundDevicesList.Items(mnuUSBcbo_USBFoundDevicesList.SelectedIndex).ToString.Substring(0, mnuUSBcbo_USBFoundDevicesList.Items(mnuUSBcbo_USBFoundDevicesList.SelectedIndex).ToString.IndexOf(" <-> "))
            ' The serial number is the last (length − separator position − 5) characters, 5 being
            ' the separator's length. For example, "Dev <-> 1234" has length 12 and its separator
            ' at 3, giving 12 − 3 − 5 = 4 characters, "1234".
            FT_Serial_Number = mod_Functions_StringRight(mnuUSBcbo_USBFoundDevicesList.Items(mnuUSBcbo_USBFoundDevicesList.SelectedIndex).ToString, mnuUSBcbo_USBFoundDevicesList.Items(mnuUSBcbo_USBFoundDevicesList.SelectedIndex).ToString.Length - mnuUSBcbo_USBFoundDevicesList.Items(mnuUSBcbo_USBFoundDevicesList.SelectedIndex).ToString.IndexOf(" <-> ") - 5)
            FT_Device_ID = mnuUSBcbo_USBFoundDevicesList.SelectedIndex
        Else
            FT_Description = ""
            FT_Serial_Number = ""
            FT_Device_ID = 0
        End If
    End Sub
    ''' <summary>
    ''' Calls USBAutoConnect, which does nothing unless the menu item is checked, no device is open
    ''' and the worker is idle.
    ''' </summary>
    Private Sub mnuUSBAutoConnect_Click(sender As Object, e As EventArgs) Handles mnuUSB_AutoConnect.Click
        USBAutoConnect()
    End Sub
    ''' <summary>
    ''' Connects or disconnects according to the menu item's check state at the time the click is
    ''' handled.
    ''' </summary>
    Private Sub mnuUSBConnectUSBDeviceItem_Click(sender As Object, e As EventArgs) Handles mnuUSB_ConnectUSBDevice.Click
        ' Checked: a connect is tried only when the worker is idle, and a failed try unticks the
        ' item again.
        If mnuUSB_ConnectUSBDevice.CheckState = Windows.Forms.CheckState.Checked Then
            If Not BackGroundWorker.IsBusy Then
                If USBTryToConnect() = False Then
                    mnuUSB_ConnectUSBDevice.Checked = False
                End If
            End If
        Else
            ' Unchecked: only an open device is closed. The worker is cancelled first and UI
            ' messages are pumped until it stops, because RunWorkerCompleted runs on this UI
            ' thread and could not run while this handler blocks it.
            If bFT_DeviceOpen = True Then
                If BackGroundWorker.IsBusy Then
                    BackGroundWorker.CancelAsync()
                    While BackGroundWorker.IsBusy
                        Windows.Forms.Application.DoEvents()
                    End While
                End If

                While bFT_DeviceOpen
                    ' Wait until the "BackGroundWorker.RunWorkerCompleted" is finished
                End While

                ' The handle is closed only after the worker has stopped, so the worker is no
                ' longer using the handle when it is closed.
                If Not FT_Close(FT_Handle) = 0 Then
                    ShowMessage.ShowMessage.ShowMsg("Unable to disconnect USB connection",
                                                ShowMessage.ShowMsgImage.Error_,
                                                "USB disconnection problem",
                                                "Microsoft Sans Serif",
                                                8)
                    bFT_DeviceOpen = False
                Else
                    mnuUSB_ConnectUSBDevice.Checked = False
                    mnuUSBcbo_USBFoundDevicesList.Enabled = True
                    mnuUSB_ConnectUSBDevice.Text = "No USB Device connected (click to connect)"
                    ' With auto-connect ticked, this reconnects at once to the first device found.
                    USBAutoConnect()
                End If
                ' frm_Setup's (re)scan and compare buttons follow the connection, as it is now.
                If mod_Functions.mod_Functions_FormIsOpened("frm_Setup") Then frm_Setup_evts.frm_Setup_UpdateUSIConnection(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Switches the in-memory diagnostic log. Ticking chooses a file and starts collecting with
    ''' status 1; unticking stops collecting and writes everything collected into that file.
    ''' </summary>
    Private Sub mnuUSBEnableDisableUSBDiagnosticLogFileItem_Click(sender As Object, e As EventArgs) Handles mnuUSB_EnableDisableUSBDiagnosticLogFile.Click
        If mnuUSB_EnableDisableUSBDiagnosticLogFile.CheckState = Windows.Forms.CheckState.Checked Then
            Dim saveFileDialog As New SaveFileDialog
            Dim strRPTFilePath As String = String.Empty

            ' Uses the default folder under My Documents, created when missing, when no log file
            ' was chosen before; otherwise uses the folder of the last log file.
            If sUSBDiagnosticLogFile_PathAndName = String.Empty Then
                strRPTFilePath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                strRPTFilePath = IO.Path.Combine(strRPTFilePath, "PowerConfigAdvanced\USBDiagnosticLogFiles")
                If Not IO.Directory.Exists(strRPTFilePath) Then
                    IO.Directory.CreateDirectory(strRPTFilePath)
                End If
            Else
                strRPTFilePath = System.IO.Path.GetDirectoryName(sUSBDiagnosticLogFile_PathAndName)
            End If

            saveFileDialog.InitialDirectory = strRPTFilePath
            saveFileDialog.FileName = "USBDiagnosticLogFile" & "_" & mod_Functions_SuggestionForFileName() & "_" & Date.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".txt"
            saveFileDialog.Filter = "txt Files (*.txt)|*.txt|All Files (*.*)|*.*"

            ' No entries are collected while the dialog is open.
            SyncLock BlockLock
                iWritingDataIntoUSBDiagnosticLogFileStatus = 0
            End SyncLock

            If saveFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                SyncLock BlockLock
                    sUSBDiagnosticLogFile_PathAndName = saveFileDialog.FileName
                    ' A newly chosen file starts a new collection from entry 0, dropping entries
                    ' of the previous run.
                    iWriteDataIntoUSBDiagnosticLogFileDataStructCounter = 0
                    iWritingDataIntoUSBDiagnosticLogFileStatus = 1
                End SyncLock
            Else
                SyncLock BlockLock
                    iWritingDataIntoUSBDiagnosticLogFileStatus = 0
                End SyncLock
                ' Cancelling unticks the item, so the menu does not show a log that is not
                ' running.
                mnuUSB_EnableDisableUSBDiagnosticLogFile.CheckState = CheckState.Unchecked
            End If
        Else
            ' Status 2 counts as running here as well, just as in
            ' WriteDataIntoUSBDiagnosticLogFileDataStruct; with any other status, unticking writes
            ' nothing.
            If iWritingDataIntoUSBDiagnosticLogFileStatus = 1 Or iWritingDataIntoUSBDiagnosticLogFileStatus = 2 Then
                Dim fsGlobal As System.IO.FileStream

                ' Collecting stops before the file is written, so the entry counter cannot grow
                ' while the entries are written out.
                SyncLock BlockLock
                    iWritingDataIntoUSBDiagnosticLogFileStatus = 0
                End SyncLock

                ' Create a file to write to.
                fsGlobal = System.IO.File.Create(sUSBDiagnosticLogFile_PathAndName)

                ' Add some text to the file.
                AddTextToFile(fsGlobal, "Power Config Advanced USB diagnostic log file" & Environment.NewLine &
                                        "=============================================" & Environment.NewLine &
                                        "Note:" & Environment.NewLine &
                                        "-----" & Environment.NewLine &
                                        "SendingBufferWriteInIndex : always specifies the next free memory location in the output buffer" & Environment.NewLine &
                                        "SendingBufferReadOutIndex : specifies the memory location in the output buffer from which " & ChrW(34) & "SendingDataString" & ChrW(34) & " was read" & Environment.NewLine &
                                        "ReceivedDataToBeDecoded   : are the complete data that may have been received and decoded" & Environment.NewLine &
                                        "ReceivedCompoundedUSBData : may be incompletely received data" & Environment.NewLine &
                                        "=============================================" & Environment.NewLine)

                ' Runs under BlockLock, the same lock the worker takes when it adds an entry.
                SyncLock BlockLock
                    For iCounter As Integer = 0 To iWriteDataIntoUSBDiagnosticLogFileDataStructCounter - 1
                        ' Each entry becomes a block of labelled lines: the time to the
                        ' millisecond, then the buffer indexes and timeout counter as five digits
                        ' (37 gives "00037"), then the strings and the status text.
                        AddTextToFile(fsGlobal, "DateTime                  :" & structWriteDataIntoUSBDiagnosticLogFileDataStruct(iCounter).dateDiagTimeDate.ToString("dd.MM.yyyy HH:mm:ss:fff") & vbNewLine &
                                                "SendingBufferWriteInIndex :" & structWriteDataIntoUSBDiagnosticLogFileDataStruct(iCounter).iWriteCounter.ToString("00000") & vbNewLine &
                                                "SendingBufferReadOutIndex :" & structWriteDataIntoUSBDiagnosticLogFileDataStruct(iCounter).iSendCounter.ToString("00000") & vbNewLine &
                                                "TimeOutCounter            :" & structWriteDataIntoUSBDiagnosticLogFileDataStruct(iCounter).iTimeOutCounter.ToString("00000") & vbNewLine &
                                                "SendingDataString         :" & structWriteDataIntoUSBDiagnosticLogFileDataStruct(iCounter).sSendingData & vbNewLine &
                                                "ReceivedDataToBeDecoded   :" & structWriteDataIntoUSBDiagnosticLogFileDataStruct(iCounter).sReceivedDataToBeDecoded & vbNewLine &
                                                "ReceivedCompoundedUSBData :" & structWriteDataIntoUSBDiagnosticLogFileDataStruct(iCounter).sReceivedCompoundedUSBData & vbNewLine &
                                                "Status                    :" & structWriteDataIntoUSBDiagnosticLogFileDataStruct(iCounter).sStatus & vbNewLine &
                                                "---------------------------" & vbNewLine)
                    Next
                End SyncLock

                AddTextToFile(fsGlobal, "=============================================" & Environment.NewLine &
                                        "END OF FILE" & Environment.NewLine)

                fsGlobal.Close()
                ShowMessage.ShowMessage.ShowMsg("USB diagnostic log file has been saved succesfully.", ShowMessage.ShowMsgImage.Info, "File saved.", "Microsoft Sans Serif", 8)
            End If
        End If
    End Sub
    ''' <summary>
    ''' With USB>AutoConnect ticked and no device open: searches the devices and connects to the first one found.
    ''' </summary>
    Private Sub USBAutoConnect()
        ' IsBusy is tested because RunWorkerAsync throws on a busy worker. The search handler is
        ' called directly, as if its menu item had been clicked.
        If mnuUSB_AutoConnect.Checked And Not bFT_DeviceOpen And Not BackGroundWorker.IsBusy Then
            mnuUSBSearchForUSBDevicesItem_Click(Me, EventArgs.Empty)
            ' Only a real device entry is taken, never the placeholder text the search adds when
            ' no device is found.
            If mnuUSBcbo_USBFoundDevicesList.Items.Count > 0 AndAlso mnuUSBcbo_USBFoundDevicesList.Items(0).ToString <> "No USB devices available" Then
                ' Selecting the entry fills FT_Description, FT_Serial_Number and FT_Device_ID.
                mnuUSBcbo_USBFoundDevicesList.SelectedIndex = 0
                ' The menu tick follows the result of the connect try, so it shows whether the
                ' device is connected.
                mnuUSB_ConnectUSBDevice.Checked = USBTryToConnect()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the device chosen in the USB menu (FT_Device_ID), empties the sending buffer and starts the USB
    ''' background worker, which sets bFT_DeviceOpen. Returns False when the device cannot be opened.
    ''' </summary>
    Private Function USBTryToConnect() As Boolean
        ' FT_Description is empty when nothing is selected, because the search and
        ' SelectedIndexChanged both leave it empty then; in that case nothing is opened.
        If FT_Description = "" Then
            ShowMessage.ShowMessage.ShowMsg("No USB device is selected. Search for USB devices and select one in the list first.", ShowMessage.ShowMsgImage.Info, "No USB device selected", "Microsoft Sans Serif", 8)
            Return False
        End If

        ' Opens the device by the list index stored in FT_Device_ID. FT_Handle receives the handle
        ' that every later FT call here uses.
        FT_Status = FT_Open(FT_Device_ID, FT_Handle)
        If FT_Status <> FT_OK Then
            bFT_Error = True
            sFT_Message = "Unable to open the USB device " & FT_Description & " <-> " & FT_Serial_Number
            ' The FT status is shown as two digits, for example 2 as "02".
            ShowMessage.ShowMessage.ShowMsg(sFT_Message & vbCrLf & "FT error code: " & FT_Status.ToString("00"), ShowMessage.ShowMsgImage.Error, "USB connection problem", "Microsoft Sans Serif", 8)
            Return False
        End If

        ' Read and write return after 100 ms at the latest, so the background worker never hangs in the driver.
        FT_Status = FT_SetTimeouts(FT_Handle, 100, 100)
        bFT_Error = False
        sFT_Message = "USB device " & FT_Description & " <-> " & FT_Serial_Number & " opened"

        ' Frames queued while no device was open are dropped before the worker starts, so they are
        ' not sent to the newly opened device.
        mnuUSB_ClearUSBSendingBuffer_Click(Me, EventArgs.Empty)
        ' The worker uses FT_Handle from its first pass, so it is started only after FT_Open has
        ' succeeded.
        BackGroundWorker.RunWorkerAsync()

        ' The list stays disabled while connected, so FT_Device_ID cannot change while a handle is
        ' open.
        mnuUSBcbo_USBFoundDevicesList.Enabled = False
        mnuUSB_ConnectUSBDevice.Text = "USB Device connected: " & FT_Description & " <-> " & FT_Serial_Number & " (click to disconnect)"
        ' The device is open (the worker sets bFT_DeviceOpen too as it starts): frm_Setup's (re)scan and compare buttons follow it.
        bFT_DeviceOpen = True
        If mod_Functions.mod_Functions_FormIsOpened("frm_Setup") Then frm_Setup_evts.frm_Setup_UpdateUSIConnection(False)
        Return True
    End Function

    ''' <summary>
    ''' Handler of mod_Events' send event: puts the request as one frame into the USB sending buffer
    ''' (STX, RD/WR, USI and module as one hex digit each, the FSP number as two hex digits, the data and, when
    ''' there is data, its checksum, ETX). While the ACU_PARA text file is generated, the frame goes as one line
    ''' into that file instead, without STX and ETX.
    ''' </summary>
    Private Sub frm_Main_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)
        Dim sFrame As String

        ' For example, "RD", USI 1, module 2 and an FSP number of 58 from
        ' mod_Convert_FSPStringIntoInteger give "RD" & "1" & "2" & "3A" = "RD123A". A WR with data
        ' "12" becomes "WR123A12" followed by that data's checksum.
        sFrame = e.sRDWR & mod_Convert_LongToHexString(e.iUSINr, 1) & mod_Convert_LongToHexString(e.iModuleNr, 1) & _
                 mod_Convert_LongToHexString(mod_Convert_FSPStringIntoInteger(e.sFSPNr), 2) & e.sOptFSPData
        ' Empty data adds no checksum, so a read request ends right after the FSP number.
        If e.sOptFSPData <> "" Then
            sFrame &= mod_General_GenerateChecksum(e.sOptFSPData)
        End If

        ' Between Start_ and StopAndWrite_BuildChecksumOverAllWRParameterData of the MFU forms every written
        ' parameter counts into the checksum that goes to FSP058: the sum of its data characters, 24 bits wide.
        If FriendGlobal_bBuildChecksum And e.sRDWR = "WR" Then
            For Each cData As Char In e.sOptFSPData
                ' Counted for WR frames only and before the ACU_PARA branch below, so frames
                ' written into that file count too. For example, data "AB" adds 65 + 66 = 131, and
                ' at the 24-bit limit &HFFFFFF plus 65 wraps to 64.
                FriendGlobal_lBuildChecksumOverAllWRParameterData = (FriendGlobal_lBuildChecksumOverAllWRParameterData + AscW(cData)) And &HFFFFFF
            Next
        End If

        ' While the ACU_PARA file is made, nothing reaches the ring buffer; the frame is written
        ' without STX and ETX and ends with CR LF.
        If bGeneratingPARATextFile Then
            AddTextToFile(FriendClass_fsGlobal_PARA, sFrame & vbCrLf)
            Exit Sub
        End If

        ' A full buffer is waited for: the background worker empties it meanwhile.
        While (FriendGlobal_iUSBSendingBufferWriteInIndex + 1) Mod ciUSBSendingBufferMaxEntries = FriendGlobal_iUSBSendingBufferReadOutIndex And bFT_DeviceOpen
            ' The ring keeps one slot free so that equal indexes mean empty. With N entries it is
            ' full at N − 1 frames, when write + 1 equals read modulo N. DoEvents keeps the UI
            ' responsive, and the wait also ends once bFT_DeviceOpen turns False.
            Windows.Forms.Application.DoEvents()
        End While

        ' STX (character 2) and ETX (character 3) frame the text; these are the same markers the
        ' worker looks for in what it receives.
        sUSBSendingDataStringArray(FriendGlobal_iUSBSendingBufferWriteInIndex) = ChrW(2) & sFrame & ChrW(3)
        ' The write index advances only after the slot holds its text, since the worker sends any
        ' slot from the read index up to the write index.
        FriendGlobal_iUSBSendingBufferWriteInIndex = (FriendGlobal_iUSBSendingBufferWriteInIndex + 1) Mod ciUSBSendingBufferMaxEntries
        CalculateUSBSendingBufferFilledInPercent()
    End Sub

    ''' <summary>
    ''' USB>Clear USB sending buffer: what was not sent yet is dropped.
    ''' </summary>
    Private Sub mnuUSB_ClearUSBSendingBuffer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUSB_ClearUSBSendingBuffer.Click
        ' Setting read to write empties the ring without touching the stored strings. It runs
        ' under BlockLock so that it does not interleave with the worker's index update.
        SyncLock BlockLock
            FriendGlobal_iUSBSendingBufferReadOutIndex = FriendGlobal_iUSBSendingBufferWriteInIndex
            iUSBSendingBufferTimeOutCounter = 0
            CalculateUSBSendingBufferFilledInPercent()
        End SyncLock
    End Sub

    Private Sub CalculateUSBSendingBufferFilledInPercent()
        ' Gives the fill level in whole percent. Entries waiting = (write − read + N) Mod N, where
        ' the + N keeps the value non-negative after the write index wraps. For example, with N =
        ' 256, write 10 and read 250: (10 − 250 + 256) Mod 256 = 16, and 16 × 100 \ 256 = 6. The
        ' free slot keeps the result below 100.
        FriendGlobal_iUSBSendingBufferFilledInPercent = ((FriendGlobal_iUSBSendingBufferWriteInIndex - FriendGlobal_iUSBSendingBufferReadOutIndex + ciUSBSendingBufferMaxEntries) Mod ciUSBSendingBufferMaxEntries) * 100 \ ciUSBSendingBufferMaxEntries
    End Sub

    ''' <summary>
    ''' The USB loop: writes the sending buffer out, one frame a pass, reads what the device sends, cuts it into
    ''' frames (STX ... ETX) and hands each frame to the UI thread (ProgressChanged), where the decoder runs.
    ''' It sets bFT_DeviceOpen when it starts; RunWorkerCompleted clears it.
    ''' </summary>
    Private Sub BackGroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackGroundWorker.DoWork
        Dim sSendingData As String
        ' Bytes received but not yet cut into frames carry over from one pass to the next. After
        ' each pass it holds nothing or one incomplete frame that starts with STX.
        Dim sReceivedCompoundedUSBData As String = String.Empty
        Dim sReceivedDataToBeDecoded As String
        Dim iBytesWritten As Integer
        Dim iBytesRead As Integer
        Dim iSTX As Integer
        Dim iETX As Integer
        Dim bSomethingDone As Boolean
        ' A one-byte-per-character encoding: each received byte becomes one character with the
        ' same code, so STX and ETX are found by IndexOf and no byte value is lost or merged by
        ' decoding.
        Dim encOneBytePerChar As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)

        ' Set as soon as the worker runs, from the worker thread; RunWorkerCompleted clears it on
        ' the UI thread.
        bFT_DeviceOpen = True

        ' Each pass sends at most one frame and reads whatever is waiting, until CancelAsync is
        ' called.
        Do Until BackGroundWorker.CancellationPending
            bSomethingDone = False

            '---- Send one entry of the sending buffer
            If FriendGlobal_iUSBSendingBufferReadOutIndex <> FriendGlobal_iUSBSendingBufferWriteInIndex Then
                ' Read ≠ write means at least one frame waits at the read index.
                sSendingData = sUSBSendingDataStringArray(FriendGlobal_iUSBSendingBufferReadOutIndex)
                FT_Status = FT_Write_String(FT_Handle, sSendingData, sSendingData.Length, iBytesWritten)
                ' On any FT failure, e.Result gets the message and the sub is left without setting
                ' e.Cancel. RunWorkerCompleted then sees an uncancelled end and closes the
                ' connection.
                If FT_Status <> FT_OK Then
                    e.Result = "Writing to the USB device failed. FT error code: " & FT_Status.ToString("00")
                    WriteDataIntoUSBDiagnosticLogFileDataStruct(sSendingData, "", sReceivedCompoundedUSBData, CStr(e.Result))
                    Exit Sub
                End If
                ' Under the lock of USB>Clear USB sending buffer, which may have emptied the buffer meanwhile.
                SyncLock BlockLock
                    If FriendGlobal_iUSBSendingBufferReadOutIndex <> FriendGlobal_iUSBSendingBufferWriteInIndex Then
                        FriendGlobal_iUSBSendingBufferReadOutIndex = (FriendGlobal_iUSBSendingBufferReadOutIndex + 1) Mod ciUSBSendingBufferMaxEntries
                    End If
                    iUSBSendingBufferTimeOutCounter = 0
                    CalculateUSBSendingBufferFilledInPercent()
                End SyncLock
                ' The sent frame is logged, but only while the diagnostic log is collecting.
                WriteDataIntoUSBDiagnosticLogFileDataStruct(sSendingData, "", sReceivedCompoundedUSBData, "Sent")
                bSomethingDone = True
            End If

            '---- Receive what the device sent
            FT_Status = FT_GetQueueStatus(FT_Handle, FT_RxQ_Bytes)
            ' FT_GetQueueStatus has put the number of waiting bytes into FT_RxQ_Bytes; a failure
            ' ends the loop the same way as a failed write.
            If FT_Status <> FT_OK Then
                e.Result = "Reading the USB receive queue failed. FT error code: " & FT_Status.ToString("00")
                WriteDataIntoUSBDiagnosticLogFileDataStruct("", "", sReceivedCompoundedUSBData, CStr(e.Result))
                Exit Sub
            End If
            ' The array is sized to exactly the waiting bytes. Its first element is passed so that
            ' the driver fills the array from index 0.
            If FT_RxQ_Bytes > 0 Then
                ReDim FT_Request_Array(FT_RxQ_Bytes - 1)
                FT_Status = FT_Read_Bytes(FT_Handle, FT_Request_Array(0), FT_RxQ_Bytes, iBytesRead)
                If FT_Status <> FT_OK Then
                    e.Result = "Reading from the USB device failed. FT error code: " & FT_Status.ToString("00")
                    WriteDataIntoUSBDiagnosticLogFileDataStruct("", "", sReceivedCompoundedUSBData, CStr(e.Result))
                    Exit Sub
                End If
                ' Only the bytes actually read are added, which may be fewer than requested when
                ' the 100 ms read timeout runs out.
                sReceivedCompoundedUSBData &= encOneBytePerChar.GetString(FT_Request_Array, 0, iBytesRead)
                bSomethingDone = True

                ' Each complete frame is cut out; an incomplete one waits for the rest, what stands before an STX
                ' belongs to no frame and is dropped.
                Do
                    ' For example, "xy" & STX & "RD12" & ETX & STX & "WR" drops "xy", reports STX
                    ' & "RD12" & ETX, and keeps STX & "WR" for the next pass. A second STX before
                    ' the ETX stays inside the frame.
                    iSTX = sReceivedCompoundedUSBData.IndexOf(ChrW(2))
                    If iSTX < 0 Then
                        ' With no STX at all, nothing in the buffer can start a frame, so the
                        ' whole buffer is dropped.
                        sReceivedCompoundedUSBData = String.Empty
                        Exit Do
                    End If
                    iETX = sReceivedCompoundedUSBData.IndexOf(ChrW(3), iSTX)
                    If iETX < 0 Then
                        ' An incomplete frame: whatever precedes its STX is dropped and the rest
                        ' waits for more bytes.
                        sReceivedCompoundedUSBData = sReceivedCompoundedUSBData.Substring(iSTX)
                        Exit Do
                    End If
                    ' The reported frame includes its STX and ETX.
                    sReceivedDataToBeDecoded = sReceivedCompoundedUSBData.Substring(iSTX, iETX - iSTX + 1)
                    sReceivedCompoundedUSBData = sReceivedCompoundedUSBData.Substring(iETX + 1)
                    WriteDataIntoUSBDiagnosticLogFileDataStruct("", sReceivedDataToBeDecoded, sReceivedCompoundedUSBData, "Received")
                    ' ReportProgress hands the frame to the UI thread without waiting, so this
                    ' loop goes on while the decoder runs. The fill level rides along as the
                    ' progress value.
                    BackGroundWorker.ReportProgress(FriendGlobal_iUSBSendingBufferFilledInPercent, sReceivedDataToBeDecoded)
                Loop
            End If

            If Not bSomethingDone Then
                ' Sleeps 1 ms only after an idle pass, so a busy link is not slowed down and an
                ' idle one does not keep a processor core at full load.
                System.Threading.Thread.Sleep(1)
            End If
        Loop

        ' Reached only through cancellation. It makes e.Cancelled True in RunWorkerCompleted,
        ' which then skips the error handling.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Runs on the UI thread: the decoders write into the module forms.
    ''' </summary>
    Private Sub BackGroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackGroundWorker.ProgressChanged
        ' UserState is the frame string, STX and ETX included, exactly as the worker cut it out.
        mod_USIDecoder.DecodeUSIString(CStr(e.UserState))
    End Sub

    ''' <summary>
    ''' The USB loop has ended: cancelled (disconnect, ReadCfgFromMFUFlash, closing PCA) or by an FT error, in
    ''' which case the device is closed and the USB menu and frm_Setup's (re)scan and compare buttons show that no device is connected.
    ''' </summary>
    Private Sub BackGroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackGroundWorker.RunWorkerCompleted
        ' Cleared first and in every case; the disconnect handler and the full-buffer wait in
        ' frm_Main_WriteIntoUSBSendBuffer both stop waiting on it.
        bFT_DeviceOpen = False

        ' A cancelled end, or any end while the application is closing, needs nothing more here;
        ' on a disconnect the click handler closes the device itself.
        If Not e.Cancelled And Not bApplicationIsTerminated Then
            bFT_Error = True
            ' e.Error is checked first because reading e.Result throws when DoWork ended with an
            ' exception. In that case the exception's message is shown; otherwise the FT message
            ' that DoWork left in e.Result is shown.
            If e.Error IsNot Nothing Then
                sFT_Message = e.Error.Message
            Else
                sFT_Message = CStr(e.Result)
            End If
            FT_Status = FT_Close(FT_Handle)
            mnuUSB_ConnectUSBDevice.Checked = False
            mnuUSBcbo_USBFoundDevicesList.Enabled = True
            mnuUSB_ConnectUSBDevice.Text = "No USB Device connected (click to connect)"
            If mod_Functions.mod_Functions_FormIsOpened("frm_Setup") Then frm_Setup_evts.frm_Setup_UpdateUSIConnection(False)
            ShowMessage.ShowMessage.ShowMsg(sFT_Message, ShowMessage.ShowMsgImage.Error, "USB connection lost", "Microsoft Sans Serif", 8)
        End If
    End Sub

    ''' <summary>
    ''' Collects one entry for the USB diagnostic log file while it is enabled (status 1 or 2); the file is
    ''' written when the log is switched off. Entries beyond the array are not kept.
    ''' </summary>
    Private Sub WriteDataIntoUSBDiagnosticLogFileDataStruct(ByVal sSendingData As String, ByVal sReceivedDataToBeDecoded As String, ByVal sReceivedCompoundedUSBData As String, ByVal sStatus As String)
        ' BlockLock guards the counter, which both the worker and the UI thread use, and keeps
        ' entries from changing while the log file is being written.
        SyncLock BlockLock
            ' Status 1 or 2 means collecting. Once the counter passes the array's upper bound it
            ' stops growing, so the file keeps the earliest entries of a run.
            If (iWritingDataIntoUSBDiagnosticLogFileStatus = 1 Or iWritingDataIntoUSBDiagnosticLogFileStatus = 2) And _
                iWriteDataIntoUSBDiagnosticLogFileDataStructCounter <= structWriteDataIntoUSBDiagnosticLogFileDataStruct.GetUpperBound(0) Then
                With structWriteDataIntoUSBDiagnosticLogFileDataStruct(iWriteDataIntoUSBDiagnosticLogFileDataStructCounter)
                    .dateDiagTimeDate = Date.Now
                    ' Both ring indexes and the timeout counter are copied as they stand at this
                    ' moment, for the buffer lines of the log.
                    .iWriteCounter = FriendGlobal_iUSBSendingBufferWriteInIndex
                    .iSendCounter = FriendGlobal_iUSBSendingBufferReadOutIndex
                    .iTimeOutCounter = iUSBSendingBufferTimeOutCounter
                    .sSendingData = sSendingData
                    .sReceivedDataToBeDecoded = sReceivedDataToBeDecoded
                    .sReceivedCompoundedUSBData = sReceivedCompoundedUSBData
                    .sStatus = sStatus
                End With
                iWriteDataIntoUSBDiagnosticLogFileDataStructCounter += 1
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' frm_Main's part of the answers: the CPU status of the MFU (FSP242), for SendParameters and every other
    ''' waiter on ProjectWideVariables.bFSP242_CPUStatus_Received, and its Nios software version (FSP250), for the
    ''' waiters on ProjectWideVariables.bFSP250_NiosII_SW_Version_Received.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)
        ' Only answers from USI 0, module 0 are taken. The FSP number comes from the same
        ' conversion used to build requests, so the compared numbers match the ones sent.
        If e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = mod_Convert_FSPStringIntoInteger("FSP242_CPU_Status") Then
            ' The data is read as hexadecimal, for example "1F" gives 31. A non-hex character or
            ' more than 16 digits makes Convert.ToUInt64 throw.
            ulFSP242_CPUStatus_Received = Convert.ToUInt64(e.sData, 16)
            bFSP242_CPUStatus_PSU_IsOn = mod_Functions_CheckIfSpecificBitIsSet(ulFSP242_CPUStatus_Received, enumCpuStatusBitDef.posMaskPwSupplyState)
            ' The received flag is set after the value and the power-supply bit, so a waiter that
            ' sees it finds both already filled.
            bFSP242_CPUStatus_Received = True
            bWaitForResponse = False
        ElseIf e.iUSINr = 0 And e.iModuleNr = 0 And e.iFSP = mod_Convert_FSPStringIntoInteger("FSP250_NIOS_SW_Version") Then
            ' Only digits and dots count, as frm_ExciteSPIModules reads the version.
            sNiosII_SW_Version = System.Text.RegularExpressions.Regex.Replace(e.sData, "[^\d.]+", String.Empty)
            ' Invariant culture makes the dot the decimal separator on every locale, so "V1.23"
            ' becomes "1.23" and then 1.23. Text with two dots, such as "1.2.3", does not parse
            ' and sets dNiosII_SW_Version to 0, while the flag below is set anyway.
            Double.TryParse(sNiosII_SW_Version, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dNiosII_SW_Version)
            bFSP250_NiosII_SW_Version_Received = True
        End If
    End Sub
#End Region ' USB part
End Class
End Namespace
