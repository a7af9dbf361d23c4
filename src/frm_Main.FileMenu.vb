' Runs the main form's File and Tools menus: loading, saving and creating configuration files
' (.xpc7, .xpc3, .xbak) and report files (.xrep), keeping a recent-files list, and opening tool
' windows one instance at a time. Which save path runs depends on two shared paths in
' ProjectWideVariables, sXPC7File_PathAndName and sXREPFile_PathAndName, which the loaders and
' these handlers set or clear. Every entry point here that replaces the open configuration (Load,
' a recent file, New) first calls EventuallyDisplayTheSaveDialogBeforeOpenNewFile, while
' FileLoad_DoWork itself does not ask. The recent list is a text file with one path per line,
' newest first; each rewrite of it ends by rebuilding the File>Recent menu from it. Each tool
' window is held in a WithEvents field that its FormClosed handler sets back to Nothing, so a
' field of Nothing means that window is closed.
Imports System.IO


Namespace Power_Config_Advanced
Partial Friend Class frm_Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Chooses a loader by file extension and returns its success flag; on success the path moves
    ''' to the top of the recent list. Callers are expected to have offered saving already, because
    ''' this method replaces the open configuration without asking.
    ''' </summary>
    Public Function FileLoad_DoWork(sFileNameAndPath As String) As Boolean


        Dim bLoadComplete As Boolean = True
        Dim bSuccess As Boolean = False


        ' The extension is lowercased, so "CFG.XPC7" and "cfg.xpc7" both go to the configuration
        ' loader. Any other extension matches neither branch, bSuccess stays False, and the
        ' function returns False without a message.
        If Path.GetExtension(sFileNameAndPath).ToLower = ".xpc3" Or Path.GetExtension(sFileNameAndPath).ToLower = ".xpc7" Or Path.GetExtension(sFileNameAndPath).ToLower = ".xbak" Then

            bSuccess = mod_XMLFileHandling.mod_XMLHandling_LoadXPC7File(sFileNameAndPath)

        ElseIf Path.GetExtension(sFileNameAndPath).ToLower = ".xrep" Then


            'Module test forms are closed since a new .xrep file is loaded
            If frm_StartPowerConverterTest_evts IsNot Nothing Then
                ' Close raises FormClosed, and the matching handler further down sets this field
                ' back to Nothing, which the check before the load relies on.
                frm_StartPowerConverterTest_evts.Close()
            End If
            If frm_StartModuleTest_evts IsNot Nothing Then
                frm_StartModuleTest_evts.Close()
            End If
            If frm_AcceptanceTest_evts IsNot Nothing Then
                frm_AcceptanceTest_evts.Close()
            End If

            'The module test must be closed before something new is loaded
            If frm_StartModuleTest_evts Is Nothing And frm_StartPowerConverterTest_evts Is Nothing And frm_AcceptanceTest_evts Is Nothing Then

                ' This load runs only when all three fields are Nothing again, that is, every
                ' close above went through. A test form that cancels its own closing keeps its
                ' field set, so nothing is loaded and the function returns False.
                bSuccess = mod_XMLFileHandling.mod_XMLHandling_LoadXREPFile(sFileNameAndPath)

                If bSuccess = True Then
                    ' A report whose procedure is "Module" is rejected: the acceptance test data,
                    ' both file paths and all module forms are cleared, and the connection tab is
                    ' refreshed. Any other procedure opens the power converter test window, which
                    ' runs the post-load steps for the acceptance test.
                    If clsAcceptanceTest.sProcedure = "Module" Then
                        ShowMessage.ShowMessage.ShowMsg("The loaded .xrep file does NOT belong to an device acceptance test." & vbNewLine & "The procedure element is for: " & clsAcceptanceTest.sProcedure, "Please chose a suitable .xrep file.", ShowMessage.ShowMsgImage.Warning, ShowMessage.ShowMsgButtons.OK, ShowMessage.ShowMsgDefaultButton.Button3, "Unsuitable .xrep file")
                        clsAcceptanceTest.ClearAllMember()
                        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
                        CloseAndRemoveAllOpenedModuleForms(Me, EventArgs.Empty)
                        ProjectWideVariables.sXPC7File_PathAndName = String.Empty
                        frm_Setup_evts.UpdateUSIConnectionTab(Me, EventArgs.Empty)
                        ' Exit Function skips the recent-list update and returns the function's
                        ' default value, False, even though the file itself was read.
                        Exit Function
                    Else ' It is an acceptance test file normally


                        ' PostLoadProcessin for acceptance test is executed in the start acceptance test form
                        Call mnuTools_StartPowerConverterAcceptanceTest_Click(Me, EventArgs.Empty)
                    End If
                End If
            End If
        End If

        'Add to recent file list
        If bSuccess = True Then
            ' Only files that loaded successfully enter the recent list; a failed load leaves the
            ' list as it was.
            mnuRecentFilesUpdateRecentDATFile(sFileNameAndPath)
        End If


        ' False covers an unknown extension, a failed loader, a test form that stayed open, and a
        ' rejected module report.
        Return bSuccess
    End Function
    ''' <summary>
    ''' Chooses what to write from which of the two shared paths are set. Neither set means nothing
    ''' has been saved yet, so Save As runs. Only the configuration path set means the .xpc7 is
    ''' overwritten in place. Both set means a report is involved, and then the extension of the
    ''' configuration path decides the case.
    ''' </summary>
    Private Sub menuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuFile_Save.Click, btn_ToolStripForMenuShortcutsSaveFile.Click

        ' Both paths empty, as after File>New, means there is no target yet, so the user picks one
        ' in Save As.
        If ProjectWideVariables.sXPC7File_PathAndName = String.Empty And ProjectWideVariables.sXREPFile_PathAndName = String.Empty Then

            If mnuFileSaveAsFkt() = True Then
                mnuRecentFilesUpdateRecentDATFile(ProjectWideVariables.sXPC7File_PathAndName)
            End If

        ElseIf ProjectWideVariables.sXPC7File_PathAndName <> String.Empty And ProjectWideVariables.sXREPFile_PathAndName = String.Empty Then
            'Save as before

            mod_XMLFileHandling.mod_XMLHandling_SaveXPC7File(ProjectWideVariables.sXPC7File_PathAndName)

        ElseIf ProjectWideVariables.sXPC7File_PathAndName <> String.Empty And ProjectWideVariables.sXREPFile_PathAndName <> String.Empty Then


            ' A configuration path that does not end in .xrep means a real configuration file and
            ' a report are both open, so each is written to its own file. If the configuration
            ' path is the report itself, only the report is open, and the user is asked instead.
            If Path.GetExtension(ProjectWideVariables.sXPC7File_PathAndName).ToUpper <> ".XREP" Then
                mod_XMLFileHandling.mod_XMLHandling_SaveXPC7File(ProjectWideVariables.sXPC7File_PathAndName)
                mod_XMLFileHandling.mod_XMLHandling_SaveXREPFile(ProjectWideVariables.sXREPFile_PathAndName)

            Else   'Es wird ein .XREP Bericht gespeichert und somit auch eine Config mit gespeichert.
                Dim iResult As System.Windows.Forms.DialogResult

                ' Yes writes the configuration to a new .xpc7 and then saves the report, No saves
                ' the report only, and Cancel writes nothing.
                iResult = ShowMessage.ShowMessage.ShowMsg("Only a report file is currently open (.XREP)" & vbNewLine & _
                                                 "This report file also contains a complete device configuration." & vbNewLine & _
                                                 "You can save the device configuration in a separate (.XPC7) configuration file. ", "Click YES if you want to do this. The changes are saved both in the opened .XREP file and in a new separate .XPC7 file" & vbNewLine & _
                                                 "Click NO, the changes will only be saved in the opened .XREP file" & vbNewLine & _
                                                 "Click CANCEL to abort", ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YES_NO_CANCEL, ShowMessage.ShowMsgDefaultButton.Button3, "The current file is a report file.")

                If iResult = Windows.Forms.DialogResult.Yes Then
                    If mnuFileSaveAsFkt() = True Then
                        mnuRecentFilesUpdateRecentDATFile(ProjectWideVariables.sXPC7File_PathAndName)
                    End If
                ElseIf iResult = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
                If iResult = Windows.Forms.DialogResult.Yes Or iResult = Windows.Forms.DialogResult.No Then
                    mod_XMLFileHandling.mod_XMLHandling_SaveXREPFile(ProjectWideVariables.sXREPFile_PathAndName)   'Savo latest xrep file
                End If

            End If
        Else
            ' Reached only when the configuration path is empty but the report path is set.
            ShowMessage.ShowMessage.ShowMsg("This scenario shouldn't be possible. We shouldn't be here!", ShowMessage.ShowMsgImage.Stop_Errors, "We shouldn't be here!")
        End If

    End Sub
    ''' <summary>
    ''' The menu ignores the result; the same function is used where the outcome matters, such as
    ''' the save before loading.
    ''' </summary>
    Friend Sub mnuFileSaveAs_Click() Handles mnuFile_SaveAs.Click
        mnuFileSaveAsFkt()
    End Sub


    ''' <summary>
    ''' Shows a save dialog for .xpc7 files and writes the configuration to the chosen name. Returns
    ''' True only when the user confirms the dialog; cancelling writes nothing and returns False.
    ''' </summary>
    Friend Function mnuFileSaveAsFkt() As Boolean
        Dim mnuFileSaveAs As New SaveFileDialog
        Dim bOperationIsSuccessful As Boolean = False
        Dim sDirectory As String = String.Empty
        ' With no current file, the dialog starts in PowerConfigAdvanced\ConfigurationFiles under
        ' the user's Documents folder, which is created if missing. Otherwise it starts in the
        ' folder of the current file.
        If ProjectWideVariables.sXPC7File_PathAndName = String.Empty Then
            sDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            sDirectory = Path.Combine(sDirectory, "PowerConfigAdvanced\ConfigurationFiles")
            If System.IO.Directory.Exists(sDirectory) = False Then System.IO.Directory.CreateDirectory(sDirectory)
        Else
            sDirectory = Path.GetDirectoryName(ProjectWideVariables.sXPC7File_PathAndName)
        End If
        mnuFileSaveAs.InitialDirectory = sDirectory
        ' The suggested name comes from mod_Functions_SuggestionForFileName; the user may change
        ' it.
        mnuFileSaveAs.FileName = mod_Functions_SuggestionForFileName()
        mnuFileSaveAs.Filter = "XPC7 Files (*.xpc7)|*.xpc7|All Files (*.*)|*.*"


        ' Passing Me makes the dialog modal to the main form.
        If mnuFileSaveAs.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            'Save File
            mod_XMLFileHandling.mod_XMLHandling_SaveXPC7File(mnuFileSaveAs.FileName)
            ' The recent list is updated from the shared configuration path, not from the dialog's
            ' FileName, so it shows whatever that path holds after the save.
            mnuRecentFilesUpdateRecentDATFile(ProjectWideVariables.sXPC7File_PathAndName)

            bOperationIsSuccessful = True


        End If
        Return bOperationIsSuccessful
    End Function
    ''' <summary>
    ''' Asks twice before anything is cleared: first whether to start anew, then whether to save
    ''' unsaved changes. When a device is open, a third question offers building the configuration
    ''' automatically from the connected MFU.
    ''' </summary>
    Private Sub mnuFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_New.Click, btn_ToolStripForMenuShortcutsFileNew.Click
        Dim MBReturnValue As System.Windows.Forms.DialogResult
        Dim bReturnValue As Boolean = True

        If ShowMessage.ShowMessage.ShowMsg("Click YES if you really want to create a new configuration file?", "This will close the currently open configuration.", ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YES_NO, ShowMessage.ShowMsgDefaultButton.Button1, "Create a new configuration file?") = Windows.Forms.DialogResult.Yes Then
            ' False means the user cancelled the save question, so the open configuration stays
            ' untouched.
            bReturnValue = EventuallyDisplayTheSaveDialogBeforeOpenNewFile()

            If bReturnValue = True Then
                ' With a device open, No clears everything for a manual build, Yes clears and then
                ' builds automatically, and Cancel leaves everything as it is.
                If ProjectWideVariables.bFT_DeviceOpen = True Then

                    MBReturnValue = ShowMessage.ShowMessage.ShowMsg("PCA appears to be connected to an MFU. It is therefore possible to automatically create a basic configuration of the connected modules.", "Click YES if you want to do this?" & vbNewLine & _
                                                        "Click NO if you want to create the configuration completely manually." & vbNewLine & _
                                                        "Click CANCEL to abort.", ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YES_NO_CANCEL, ShowMessage.ShowMsgDefaultButton.Button2, "Create a new configuration file automatically")

                    If MBReturnValue = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    Else
                        ' Module forms are closed before the paths are cleared, and the three
                        ' write buttons are disabled because no configuration is loaded
                        ' afterwards.
                        CloseAndRemoveAllOpenedModuleForms(Me, EventArgs.Empty)
                        frm_Setup_evts.UpdateUSIConnectionTab(Me, EventArgs.Empty)
                        ProjectWideVariables.sXPC7File_PathAndName = String.Empty
                        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
                        ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit = String.Empty
                        btn_WriteToFlash.Enabled = False
                        btn_WriteToRAM.Enabled = False
                        btn_WR_IntTxt_ToFlash.Enabled = False
                        If MBReturnValue = Windows.Forms.DialogResult.Yes Then
                            ' The automatic build runs only after the reset, so it starts from
                            ' empty module information.
                            frm_Setup_evts.CreateAnAutomaticConfigurationUsingMDS()
                        End If
                    End If

                Else


                    ' Offline, no automatic build is possible; Yes clears the configuration for a
                    ' manual build, and No keeps it.
                    If ShowMessage.ShowMessage.ShowMsg("In order to create an automatic basic configuration, it is necessary to be connected to an MFU. PCA is in offline mode." & vbNewLine & _
                                            "Connect an MFU via USB and try again." & vbNewLine & _
                                            "Alternatively, you can create the configuration manually in offline mode.", "Click YES and the current configuration will be deleted." & vbNewLine & _
                                                 "Click NO to abort", ShowMessage.ShowMsgImage.Question, ShowMessage.ShowMsgButtons.YES_NO, ShowMessage.ShowMsgDefaultButton.Button1, "Create a new configuration file autmatically") = Windows.Forms.DialogResult.Yes Then


                        CloseAndRemoveAllOpenedModuleForms(Me, EventArgs.Empty)
                        frm_Setup_evts.UpdateUSIConnectionTab(Me, EventArgs.Empty)
                        ProjectWideVariables.sXPC7File_PathAndName = String.Empty
                        ProjectWideVariables.sXREPFile_PathAndName = String.Empty
                        ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit = String.Empty

                        btn_WriteToFlash.Enabled = False
                        btn_WriteToRAM.Enabled = False
                        btn_WR_IntTxt_ToFlash.Enabled = False

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the settings window unless one is already open, then brings it to the front. The
    ''' settings form is handed the main form's current values of the two flags.
    ''' </summary>
    Private Sub mnuFileSettingsItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Settings.Click


        ' The check is by form name, which is why the new instance's Name is set to the same
        ' string.
        If mod_Functions_FormIsOpened("frm_Settings") = False Then

            frm_Settings_evts = New frm_Settings(True, bIgnoreConfigVerification, bEnableParameterSendingEvenThoughDeviceIsSwitchedOn)
            frm_Settings_evts.Text = "Settings"
            frm_Settings_evts.Name = "frm_Settings"

            frm_Settings_evts.Show()
        End If

        GenericPCAClass.Class_Forms_BringFormToFront("frm_Settings")
    End Sub
    Private Sub frm_Settings_evts_FormClosed(sender As Object, e As EventArgs) Handles frm_Settings_evts.FormClosed
        ' Clearing the field lets the next menu click create a new settings form.
        frm_Settings_evts = Nothing
    End Sub

    ''' <summary>
    ''' Shared by the four recent-file items. Each item's text is the list number, a dot and the
    ''' path, as set when the menu is rebuilt.
    ''' </summary>
    Private Sub mnuFileRecentDropDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileRecentDropDown01.Click, mnuFileRecentDropDown02.Click, mnuFileRecentDropDown03.Click, mnuFileRecentDropDown04.Click
        Dim MNU_CurrentLink As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim sFileNameAndPath As String = MNU_CurrentLink.Text
        ' Drops the number and dot, so "3.C:\Cfg\a.xpc7" becomes "C:\Cfg\a.xpc7"; this assumes a
        ' one-digit number, which holds for items 01 to 04.
        sFileNameAndPath = sFileNameAndPath.Remove(0, 2)
        ' Offering to save comes first, so a cancel also skips the existence check.
        If EventuallyDisplayTheSaveDialogBeforeOpenNewFile() = True Then
            If File.Exists(sFileNameAndPath) = True Then
                'Load File
                FileLoad_DoWork(sFileNameAndPath)
            Else

                ShowMessage.ShowMessage.ShowMsg("File dosn't exist anymore.", ShowMessage.ShowMsgImage.Warning, "File dosn't exist anymore.")
                ' A path that no longer exists is taken out of the recent file, and the menu is
                ' rebuilt without it.
                mnuRecentFilesRemoveEntryFromRecentDATFile(sFileNameAndPath)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds File&gt;Recent from the recent file: all items are hidden first, then the first
    ''' lines of the file are placed on items named mnuFileRecentDropDown01, 02 and so on, in order.
    ''' Any exception is swallowed, so the menu may be left partly hidden.
    ''' </summary>
    Private Sub mnuRecentFilesUpdateEntries()
        Dim iRecentFile As Integer
        Try
            iRecentFile = 0
            'Disable existing elements
            For Each MenuItem As ToolStripMenuItem In mnuFile_Recent.DropDownItems
                ' Hiding everything first means a shorter list, or a missing file, leaves no stale
                ' entries visible.
                With MenuItem
                    .Enabled = False
                    .Visible = False
                End With
            Next

            If File.Exists(ProjectWideVariables.sRecentItemsFile_PathAndName) = True Then
                Using ObjStreamReaderRecentFiles As New System.IO.StreamReader(ProjectWideVariables.sRecentItemsFile_PathAndName)
                    ' At most iMenuRecentFilesNumberOfEntries lines are read into
                    ' sMenuRecentFileItem; iRecentFile ends as the number of lines read.
                    Do Until ObjStreamReaderRecentFiles.EndOfStream = True Or iRecentFile >= iMenuRecentFilesNumberOfEntries
                        sMenuRecentFileItem(iRecentFile) = ObjStreamReaderRecentFiles.ReadLine
                        iRecentFile += 1

                    Loop

                End Using

                ' An empty file leaves every item hidden.
                If iRecentFile > 0 Then
                    Dim iMenuIndex As Integer = 1
                    ' The Recent submenu is found by name under the "mnuFile" top-level item
                    ' instead of through the mnuFile_Recent field used above.
                    For Each mnuItemFile As ToolStripMenuItem In MenuStrip.Items
                        If mnuItemFile.Name = "mnuFile" Then
                            For Each mnuKey As ToolStripMenuItem In mnuItemFile.DropDownItems.OfType(Of ToolStripMenuItem)()
                                If mnuKey.Name = "mnuFile_Recent" Then

                                    For Each mnuKeyRecent As ToolStripMenuItem In mnuKey.DropDownItems.OfType(Of ToolStripMenuItem)()
                                        ' An item is filled only when its name carries the current
                                        ' two-digit index, so items must be in order 01, 02, 03
                                        ' and so on for each to be matched.
                                        If mnuKeyRecent.Name = "mnuFileRecentDropDown" & iMenuIndex.ToString("00") Then


                                            ' An empty line in the file keeps its item hidden
                                            ' rather than showing a bare number.
                                            If sMenuRecentFileItem(iMenuIndex - 1) <> "" Then
                                                'Place contents on the menu item

                                                mnuKeyRecent.Enabled = True
                                                mnuKeyRecent.Visible = True
                                                ' The number and dot written here are what the click
                                                ' handler removes again.
                                                mnuKeyRecent.Text = CStr(iMenuIndex) & "." & sMenuRecentFileItem(iMenuIndex - 1)
                                            Else
                                                mnuKeyRecent.Enabled = False
                                                mnuKeyRecent.Visible = False
                                            End If
                                        End If
                                        ' iRecentFile counts down once per submenu item visited.
                                        ' With 2 lines read, the first item raises the index to 2
                                        ' and the second brings the count to 0, which ends the
                                        ' loop.
                                        iRecentFile -= 1
                                        If iRecentFile > 0 Then iMenuIndex += 1 Else Exit For


                                    Next
                                End If
                            Next
                        End If
                    Next
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves a path to the top of the recent file: the old lines are copied except any equal to the
    ''' path, the path is written first, and the kept lines follow. Errors are swallowed.
    ''' </summary>
    Private Sub mnuRecentFilesUpdateRecentDATFile(ByVal sFileNameAndPath As String)
        Try


            Dim sRecentFile_Temp As String = ""
            Dim iRecentFile As Integer = 0
            If File.Exists(ProjectWideVariables.sRecentItemsFile_PathAndName) = True Then

                Dim sRecentItem As String
                Using ObjStreamReaderRecentFiles As New System.IO.StreamReader(ProjectWideVariables.sRecentItemsFile_PathAndName)
                    Do
                        sRecentItem = ObjStreamReaderRecentFiles.ReadLine
                        ' With a limit of 4 and a file holding A, B, C, D, adding C keeps A and B,
                        ' skips C, keeps D and stops at 3 lines, so the new file reads C, A, B, D.
                        ' Only limit minus one old lines are kept, which leaves room for the new
                        ' one.
                        If sRecentItem <> sFileNameAndPath Then
                            sRecentFile_Temp += sRecentItem
                            sRecentFile_Temp += vbNewLine
                            iRecentFile += 1
                        End If

                    Loop Until ObjStreamReaderRecentFiles.EndOfStream = True Or iRecentFile >= iMenuRecentFilesNumberOfEntries - 1
                End Using
            End If
            ' False overwrites the whole file, and a missing file is created.
            Using ObjStreamWriterRecentFiles As New System.IO.StreamWriter(ProjectWideVariables.sRecentItemsFile_PathAndName, False) 'True=Append File, if not existing-> file will be created.
                ObjStreamWriterRecentFiles.WriteLine(sFileNameAndPath)
                ObjStreamWriterRecentFiles.Write(sRecentFile_Temp)
            End Using

            ' The menu is rebuilt from the file just written.
            mnuRecentFilesUpdateEntries()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the recent file without the given path, keeping up to the limit of other lines in
    ''' their order, then rebuilds the menu. Errors are swallowed.
    ''' </summary>
    Private Sub mnuRecentFilesRemoveEntryFromRecentDATFile(ByVal sFilePathAndName As String)
        Try


            Dim sRecentFile_Temp As String = ""
            Dim iRecentFile As Integer = 0

            If File.Exists(ProjectWideVariables.sRecentItemsFile_PathAndName) = True Then

                Dim sRecentItem As String
                Using ObjStreamReaderRecentFiles As New System.IO.StreamReader(ProjectWideVariables.sRecentItemsFile_PathAndName)
                    Do

                        sRecentItem = ObjStreamReaderRecentFiles.ReadLine()
                        ' Lines equal to the path are skipped; only kept lines count toward the
                        ' limit.
                        If sRecentItem <> sFilePathAndName Then
                            sRecentFile_Temp += sRecentItem
                            sRecentFile_Temp += vbNewLine
                            iRecentFile += 1
                        End If

                    Loop Until ObjStreamReaderRecentFiles.EndOfStream = True Or iRecentFile >= iMenuRecentFilesNumberOfEntries
                End Using
            End If

            sRecentFile_Temp = sRecentFile_Temp.Replace(sFilePathAndName & vbNewLine, "")

            Using ObjStreamWriterRecentFiles As New System.IO.StreamWriter(ProjectWideVariables.sRecentItemsFile_PathAndName, False) 'True=Append File, if not existing-> file will be created.
                ' The file is overwritten with the kept lines only, so the removed path does not
                ' come back.
                ObjStreamWriterRecentFiles.Write(sRecentFile_Temp)
            End Using

            mnuRecentFilesUpdateEntries()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuFile_ClosePCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_ClosePCA.Click
        'Close the aplication
        Me.Close()

    End Sub
    ''' <summary>
    ''' Opens the module test window unless one with that name is already open, then brings it to
    ''' the front.
    ''' </summary>
    Private Sub mnuTools_StartModuleTest_Click(sender As Object, e As EventArgs) Handles mnuTools_StartModuleTest.Click

        If mod_Functions_FormIsOpened("frm_StartModuleTest") = False Then

            frm_StartModuleTest_evts = New frm_StartModuleTest
            frm_StartModuleTest_evts.Text = "Start Module Test"
            frm_StartModuleTest_evts.Name = "frm_StartModuleTest"


            frm_StartModuleTest_evts.Show()
        End If

        GenericPCAClass.Class_Forms_BringFormToFront("frm_StartModuleTest")


    End Sub

    Private Sub frm_StartModuleTest_evts_FormClosed(sender As Object, e As EventArgs) Handles frm_StartModuleTest_evts.FormClosed
        ' This reset is what lets FileLoad_DoWork see the module test as closed after calling
        ' Close().
        frm_StartModuleTest_evts = Nothing
    End Sub

    Private Sub mnuTools_StartPowerConverterAcceptanceTest_Click(sender As Object, e As EventArgs) Handles mnuTools_StartPowerConverterAcceptanceTest.Click

        ' The test form opens only when this check passes; otherwise the warning is shown and
        ' nothing else happens.
        If mod_Functions_FormIsOpened(0, 0) = False Then
            ShowMessage.ShowMessage.ShowMsg("The minimum requirement to start a system test, is a loaded MFU module form.", ShowMessage.ShowMsgImage.Warning, "Accaptance Test")
        Else
            If mod_Functions_FormIsOpened("frm_StartPowerConverterTest") = False Then

                frm_StartPowerConverterTest_evts = New frm_StartPowerConverterTest
                frm_StartPowerConverterTest_evts.Text = "Start Power Converter Test"
                frm_StartPowerConverterTest_evts.Name = "frm_StartPowerConverterTest"

                frm_StartPowerConverterTest_evts.Show()
            End If

            GenericPCAClass.Class_Forms_BringFormToFront("frm_StartPowerConverterTest")
        End If
    End Sub

    Private Sub frm_StartPowerConverterTest_evts_FormClosed(sender As Object, e As EventArgs) Handles frm_StartPowerConverterTest_evts.FormClosed
        frm_StartPowerConverterTest_evts = Nothing
    End Sub


    ''' <summary>
    ''' Raised by the module test form and by the power converter test form when they ask for the
    ''' acceptance test; both lead to the same single acceptance test window.
    ''' </summary>
    Private Sub AcceptanceTest(sender As Object, e As EventArgs) Handles frm_StartModuleTest_evts.frm_ModuleTest_TO_frm_Main_OpenAcceptanceTest, frm_StartPowerConverterTest_evts.frm_StartPowerConverterTest_TO_frm_Main_OpenAcceptanceTest
        If mod_Functions_FormIsOpened("frm_AcceptanceTest") = False Then

            frm_AcceptanceTest_evts = New frm_AcceptanceTest
            frm_AcceptanceTest_evts.Text = "Acceptance Test"
            frm_AcceptanceTest_evts.Name = "frm_AcceptanceTest"


            frm_AcceptanceTest_evts.Show()
        End If

        GenericPCAClass.Class_Forms_BringFormToFront("frm_AcceptanceTest")

    End Sub

    Private Sub frm_AcceptanceTest_evts_FormClosed(sender As Object, e As EventArgs) Handles frm_AcceptanceTest_evts.FormClosed
        frm_AcceptanceTest_evts = Nothing
    End Sub

    Private Sub mnuTools_GenerateModifyTestFile_Click(sender As Object, e As EventArgs) Handles mnuTools_GenerateModifyXTSTTestFile.Click


        ' Unlike the name lookups above, this window and the following ones are found open by
        ' their field, which their FormClosed handler resets to Nothing.
        If frm_XTSTEditor_evts Is Nothing Then

            frm_XTSTEditor_evts = New frm_XTSTEditor
            frm_XTSTEditor_evts.Text = "XTST File Editor"
            frm_XTSTEditor_evts.Name = "frm_XTSTEditor"


            frm_XTSTEditor_evts.Show()

        End If

        GenericPCAClass.Class_Forms_BringFormToFront("frm_XTSTEditor")

    End Sub

    Private Sub frm_XTSTEditor_evts_FormClosed(sender As Object, e As EventArgs) Handles frm_XTSTEditor_evts.FormClosed
        frm_XTSTEditor_evts = Nothing
    End Sub

    Private Sub mnuTools_FWUpdate_Click(sender As Object, e As EventArgs) Handles mnuTools_FWUpdate.Click


        If frm_FirmwareUpdate_evts Is Nothing Then

            frm_FirmwareUpdate_evts = New frm_FirmwareUpdate
            frm_FirmwareUpdate_evts.Text = "Firmware Update"
            frm_FirmwareUpdate_evts.Name = "frm_FirmwareUpdate"
            frm_FirmwareUpdate_evts.Show()

        End If

        GenericPCAClass.Class_Forms_BringFormToFront("frm_FirmwareUpdate")

    End Sub

    Private Sub frm_FirmwareUpdate_evts_FormClosed(sender As Object, e As EventArgs) Handles frm_FirmwareUpdate_evts.FormClosed
        frm_FirmwareUpdate_evts = Nothing
    End Sub


    ''' <summary>
    ''' Reads the configuration back from the MFU's flash and lets the user save a copy as an .xpc7
    ''' file. Nothing is offered if the read returns False.
    ''' </summary>
    Private Sub mnuTools_DownloadAndSafeXPC7ConfigFile_Click(sender As Object, e As EventArgs) Handles mnuTools_DownloadAndSafeXPC7ConfigFile.Click
        Dim bConvertXPC3file As Boolean = True
        Dim bCompressedXPC3FileStillExist As Boolean = False

        If ReadCfgFromMFUFlash(bConvertXPC3file, bCompressedXPC3FileStillExist) = True Then

            Dim mnuFileSaveAs As New SaveFileDialog

            ' The download folder is kept in a shared setting; when it is empty it defaults to
            ' PowerConfigAdvanced\DownloadedConfigurationFiles under Documents, which is created
            ' if missing.
            If ProjectWideVariables.sDownloadedXPC7File_Path = String.Empty Then
                'Default directory
                ProjectWideVariables.sDownloadedXPC7File_Path = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
                ProjectWideVariables.sDownloadedXPC7File_Path = Path.Combine(ProjectWideVariables.sDownloadedXPC7File_Path, "PowerConfigAdvanced\DownloadedConfigurationFiles")

                If System.IO.Directory.Exists(ProjectWideVariables.sDownloadedXPC7File_Path) = False Then
                    System.IO.Directory.CreateDirectory(ProjectWideVariables.sDownloadedXPC7File_Path)
                End If
            End If

            mnuFileSaveAs.InitialDirectory = ProjectWideVariables.sDownloadedXPC7File_Path
            ' The suggested name carries the current local time as
            ' day-month-year_hour-minute-second, so downloads made at different times get distinct
            ' default names.
            mnuFileSaveAs.FileName = "DownloadedCFGFromMFU_PleaseEnterConverterNameHere_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xpc7"
            mnuFileSaveAs.Filter = "XPC7 Files (*.xpc7) | *.xpc7"

            If mnuFileSaveAs.ShowDialog = DialogResult.OK Then
                Dim sSourcePath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)
                sSourcePath &= "\PowerConfigAdvanced"
                ' The copy source is the read-back file under the local application data folder;
                ' if it does not exist, nothing is copied and no message is shown.
                If File.Exists(sSourcePath & "\ReadBackCfg\" & "RbCfgFromFlash.xpc7") Then
                    ' True lets the copy replace an existing file of the same name.
                    File.Copy(sSourcePath & "\ReadBackCfg\" & "RbCfgFromFlash.xpc7", mnuFileSaveAs.FileName, True)
                    ' The chosen folder becomes the default for the next download.
                    ProjectWideVariables.sDownloadedXPC7File_Path = Path.GetDirectoryName(mnuFileSaveAs.FileName)
                    ShowMessage.ShowMessage.ShowMsg("The file was successfully saved in the target directory.", ShowMessage.ShowMsgImage.Warning, "File successfully saved")
                End If
            End If

        End If

    End Sub

    Private Sub mnuTools_DataLogger_Click(sender As Object, e As EventArgs) Handles mnuTools_DataLogger.Click


        ' Opens the data logger once and brings it to the front on every click.
        If frm_DataLogger_evts Is Nothing Then

            frm_DataLogger_evts = New frm_DataLogger
            frm_DataLogger_evts.Text = "Data Logger"
            frm_DataLogger_evts.Name = "frm_DataLogger"
            frm_DataLogger_evts.Show()

        End If

        GenericPCAClass.Class_Forms_BringFormToFront("frm_DataLogger")
    End Sub

    Private Sub frm_DataLogger_evts_FormClosed(sender As Object, e As EventArgs) Handles frm_DataLogger_evts.FormClosed
        frm_DataLogger_evts = Nothing
    End Sub

    ''' <summary>
    ''' File>Load and the toolbar's Open: the same file types as the command line and drag and drop, loaded through
    ''' FileLoad_DoWork once the current configuration is saved or given up.
    ''' </summary>
    Private Sub mnuFile_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile_Load.Click, btn_ToolStripForMenuShortcutsOpenFile.Click
        Dim mnuFileLoad As New OpenFileDialog
        Dim sDirectory As String

        ' A cancelled save question leaves the open configuration loaded and shows no file dialog.
        If EventuallyDisplayTheSaveDialogBeforeOpenNewFile() = False Then Exit Sub

        ' Like Save As: next to the current file, else the folder under Documents.
        If ProjectWideVariables.sXPC7File_PathAndName = String.Empty Then
            sDirectory = Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal), "PowerConfigAdvanced\ConfigurationFiles")
            If System.IO.Directory.Exists(sDirectory) = False Then System.IO.Directory.CreateDirectory(sDirectory)
        Else
            sDirectory = Path.GetDirectoryName(ProjectWideVariables.sXPC7File_PathAndName)
        End If
        mnuFileLoad.InitialDirectory = sDirectory
        ' "All Files" lets any file be chosen, but FileLoad_DoWork loads only these four
        ' extensions and returns False for any other.
        mnuFileLoad.Filter = "PCA Files (*.xpc7;*.xpc3;*.xbak;*.xrep)|*.xpc7;*.xpc3;*.xbak;*.xrep|All Files (*.*)|*.*"

        If mnuFileLoad.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            FileLoad_DoWork(mnuFileLoad.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Before the open configuration is replaced: with unsaved changes the user is asked to save them first.
    ''' Returns False when the user cancels, so the caller leaves the open configuration as it is.
    ''' </summary>
    Friend Function EventuallyDisplayTheSaveDialogBeforeOpenNewFile() As Boolean
        Dim ans As DialogResult

        ' Any nonzero count of unsaved changes triggers the question; with none, the function
        ' returns True at once.
        If ProjectWideVariables.iUnsavedChanges <> 0 Then
            ans = ShowMessage.ShowMessage.ShowMsg("Do you want to save the configuration file before opening another one?", _
                                                  "", _
                                                  ShowMessage.ShowMsgImage.Question, _
                                                  ShowMessage.ShowMsgButtons.YesNoCancel, _
                                                  ShowMessage.ShowMsgDefaultButton.Button3, _
                                                  "Save before opening", _
                                                  "Microsoft Sans Serif", _
                                                  8)
            ' Only Cancel stops the caller; No lets the changes be dropped.
            If ans = DialogResult.Cancel Then
                Return False
            ElseIf ans = DialogResult.Yes Then
                ' The save goes through the Save menu handler, so its case choice and dialogs
                ' apply. True is returned afterwards even if a dialog inside it was cancelled.
                menuFileSave_Click(Me, EventArgs.Empty)
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Closes every module form (named "... - USI No.:xx - Module No.:yy ...") for good, clears the module
    ''' information of all slots and empties the tool strip of the direct module access.
    ''' </summary>
    Private Sub CloseAndRemoveAllOpenedModuleForms(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lstModuleForms As New List(Of Form)

        ' Collected first: closing changes OpenForms.
        For Each frmOpened As Form In My.Application.OpenForms
            If frmOpened.Name.Contains("USI No.:") And frmOpened.Name.Contains("Module No.:") Then
                lstModuleForms.Add(frmOpened)
            End If
        Next

        For Each frmModule As Form In lstModuleForms
            ' Module forms only minimize on a user close unless this flag is set; they clear it again.
            FriendGlobal_bReallyCloseTheFormDontMinimizeIt = True
            frmModule.Enabled = True        ' the callers disable the forms first, and a disabled form ignores Close() under Mono
            frmModule.Close()
        Next
        FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

        ' Module information is cleared after the forms are closed.
        mod_Functions.mod_Functions_ClearAllModuleInfosForALLModules()

        ' The direct-access tool strip is rebuilt last, so it reflects the cleared module
        ' information.
        frm_Main_FillToolStripForModuleDirectAccessWithButtons(Me, EventArgs.Empty)
    End Sub

End Class
End Namespace
