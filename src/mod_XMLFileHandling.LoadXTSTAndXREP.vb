' Loads acceptance-test data into the shared mod_Variables.clsAcceptanceTest object from two file
' types: .xtst files supply test cases with blank result fields, and .xrep files supply test cases
' with their recorded status, dates and results. An .xrep file may first need decrypting into a
' temporary file. Both loaders read the XML twice with forward-only XmlReaders. The first pass
' counts elements to size the progress bar and passes the PCA_Version text to the version check.
' The second pass migrates element names, hands elements to the element loader and turns each
' closing TestCase_ element into a new list entry. Both loops poll bProgressBarClosedManually, set
' from the progress form's Closed event, so closing that form cancels loading.
Imports System.IO
Imports System.Xml


Namespace Power_Config_Advanced
Partial Module mod_XMLFileHandling
    ''' <summary>
    ''' Returns True when the file's version is not newer than the running one, or when the user
    ''' answers Yes after the comparison failed. If the text has no space after its first character,
    ''' it returns False without any message; for example, "7.6.1" alone gives IndexOf -1.
    ''' </summary>
    Friend Function mod_Functions_CheckIfItIsAllowedToOpenThisFile(ByVal sVersionNumberReadFromFile As String) As Boolean
        Dim bAllowedToOpen As Boolean = False

        ' We need to check if the version number of the xtst or xrep file is the same (or less) as the version number of the running software

        ' Check if we have a valid string
        Dim iIndexPosition As Integer
        ' For "7.6.1 xyz" the index is 5, so the Substring below keeps "7.6.1".
        iIndexPosition = sVersionNumberReadFromFile.IndexOf(" ")
        Dim iDummy As Integer

        If iIndexPosition > 0 Then
            Dim sVersionNumber_XTST_XREP As String = sVersionNumberReadFromFile.Substring(0, iIndexPosition)        ' ie "7.6.1"
            Dim sVersionNumber_Running As String  ' ie "7.6.1"
            ' The running version is cut from the built-in version string the same way the file's
            ' value is cut above, taking the text before the first space.
            sVersionNumber_Running = "7.9.8 / 04.09.2026".Substring(0, "7.9.8 / 04.09.2026".IndexOf(" "))

            Dim sVN1 As String = ""
            Dim sVN2 As String = ""

            ' Convert the version numbers into int32 
            Dim bOK As Boolean = mod_Convert.mod_Convert_VersionNumbers(sVersionNumber_Running, sVersionNumber_XTST_XREP, sVN2, sVN1)
            ' bOK False means the conversion routine itself failed, so the user decides, as in the
            ' unparsable case below.
            If bOK Then
                ' Both strings must parse as Int32 before they are compared; iDummy only absorbs
                ' the parsed values.
                If Int32.TryParse(sVN1, iDummy) And Int32.TryParse(sVN2, iDummy) Then
                    ' OK convert successful
                    If Convert.ToInt32(sVN1) > Convert.ToInt32(sVN2) Then   ' Check if the version of .xtst ist older or equal (= ok)
                        ' sVN1 has the higher number, so the version numbers do not match
                        Dim sMessage1 As String = "You want to open a configuration file created with a newer version of PCA." & vbNewLine
                        sMessage1 &= "This is not possible to prevent compatibility problems." & vbNewLine
                        sMessage1 &= "Please install the latest version of PCA and try again." & vbNewLine
                        sMessage1 &= "The currently running PCA version is :" & sVersionNumber_Running & vbNewLine
                        sMessage1 &= "The configuration was created with   :" & sVersionNumber_XTST_XREP
                        ' This dialog only has an OK button, so the refusal cannot be overridden
                        ' here. For example, sVN1 80 against sVN2 79 ends in this branch.
                        ShowMessage.ShowMessage.ShowMsg(sMessage1, "", ShowMessage.ShowMsgImage.mcINFORMATION, ShowMessage.ShowMsgButtons.mcOK, ShowMessage.ShowMsgDefaultButton.mcSecondButton, "Version conflict.", "Courier New", 8)
                        bAllowedToOpen = False
                    ElseIf Convert.ToInt32(sVN1) = Convert.ToInt32(sVN2) Then   ' We can open it, the version number is ok.
                        ' Equal versions are accepted.
                        bAllowedToOpen = True
                    Else
                        ' A file from an older version (sVN1 smaller) is accepted as well.
                        bAllowedToOpen = True
                    End If
                Else
                    ' We have a version number conflict, we can not convert the strings into numbers
                    Dim sMessage1 As String = "Unfortunately, it is not possible to compare the version numbers." & vbNewLine
                    sMessage1 &= "The currently running PCA version is :" & sVersionNumber_Running & vbNewLine
                    sMessage1 &= "The configuration was created with   :" & sVersionNumber_XTST_XREP & vbNewLine
                    sMessage1 &= vbNewLine
                    sMessage1 &= "Click YES if you still want to load the configuration file?" & vbNewLine
                    sMessage1 &= "Attention: it may be that there are compatibility problems, that parameters are wrong or not loaded at all."
                    ' The second button (No) is the default, so pressing Enter leaves
                    ' bAllowedToOpen False.
                    Dim ret As DialogResult = ShowMessage.ShowMessage.ShowMsg(sMessage1, "", ShowMessage.ShowMsgImage.mcWARNING, ShowMessage.ShowMsgButtons.mcYesNo, ShowMessage.ShowMsgDefaultButton.mcSecondButton, "Maybe version conflict.", "Courier New", 8)
                    If ret = DialogResult.Yes Then
                        bAllowedToOpen = True
                    End If
                End If
            Else
                ' We have a version number conflict, we can not convert the strings into numbers
                Dim sMessage1 As String = "During the conversion of the version numbers, which was necessary for comparison, an error occurred." & vbNewLine
                sMessage1 &= "Therefore, it is not possible to compare them." & vbNewLine
                sMessage1 &= "The currently running PCA version is :" & sVersionNumber_Running & vbNewLine
                sMessage1 &= "The configuration was created with   :" & sVersionNumber_XTST_XREP & vbNewLine
                sMessage1 &= vbNewLine
                sMessage1 &= "Click YES if you still want to load the configuration file?" & vbNewLine
                sMessage1 &= "Attention: it may be that there are compatibility problems, that parameters are wrong or not loaded at all."
                Dim ret As DialogResult = ShowMessage.ShowMessage.ShowMsg(sMessage1, "", ShowMessage.ShowMsgImage.mcWARNING, ShowMessage.ShowMsgButtons.mcYesNo, ShowMessage.ShowMsgDefaultButton.mcSecondButton, "Maybe version conflict.", "Courier New", 8)
                If ret = DialogResult.Yes Then
                    bAllowedToOpen = True
                End If
            End If

        End If

        ' Stays False unless one of the accepting branches above ran.
        Return bAllowedToOpen
    End Function

#Region "Events"

    ''' <summary>
    ''' Copies the close event's flag into the module field that every read loop polls, so closing
    ''' the progress form stops loading. The field is raised during Application.DoEvents inside
    ''' those loops.
    ''' </summary>
    Private Sub frm_ProgressBar_evts_evt_frm_ProgressBar_Closed(ByVal sender As Object, ByVal e As ProgressBarEventArgs) Handles frm_ProgressBar_evts.evt_frm_ProgressBar_Closed
        bProgressBarClosedManually = e.bShowWarningBeforeClose
    End Sub

#End Region

#Region "Methods"
    ''' <summary>
    ''' Returns False when the version check refuses the file or reading throws. Existing test-case
    ''' data is reset before the second pass fills it.
    ''' </summary>
    Friend Function mod_XMLHandling_LoadXTSTFileForAcceptanceTestForm(ByVal sXTSTFile_PathAndName As String) As Boolean
        Dim objectReader As XmlReader
        Dim bAddNewElement As Boolean = False
        Dim iAllXMLElements As Integer = 0      ' All XML elements of given file
        Dim iElementsCount As Integer = 0       ' Elements from the beginning to here
        Dim sElementName As String = String.Empty
        Dim bLoadCorrectly As Boolean = True
        Dim c_TestCase As New mod_Variables.clsTestCase
        Dim sKey_Attribute_Value As String = String.Empty

        ' Set before the existence check; Quick_Exit clears it again on every path.
        mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = True

        If File.Exists(sXTSTFile_PathAndName) Then
            bProgressBarClosedManually = False
            ' Assigning the form to the event-bound field hooks its Closed event to the handler
            ' above. Using disposes the form, even when the GoTo to Quick_Exit leaves the block.
            frm_ProgressBar_evts = New frm_ProgressBar(New ProgressBarEventArgs(2, "Please wait while loading .xtst file. This may take several seconds.", 0, 0, "elements", True, True), 0, 0)
            Using frm_ProgressBar_evts

                ' Disables the form while loading; the call at the end re-enables it on every
                ' path.
                mod_Functions.mod_Functions_Form_EnableTrue_DisableFalse(False)

                mod_Variables.clsAcceptanceTest.ClearAllXTSTMember()

                iAllXMLElements = 0

                ' First pass: counts elements for the progress bar and checks the file version
                ' before anything is loaded.
                objectReader = XmlReader.Create(sXTSTFile_PathAndName)
                Try
                    With objectReader
                        Do While .EOF = False And bProgressBarClosedManually = False
                            .Read()
                            If .NodeType = XmlNodeType.Element Then
                                iAllXMLElements += 1
                            End If
                            If .Name = "PCA_Version" Then
                                ' ReadElementContentAsString consumes the element's text and moves
                                ' the reader past its end tag.
                                If Not mod_Functions_CheckIfItIsAllowedToOpenThisFile(.ReadElementContentAsString) Then
                                    .Close()
                                    bLoadCorrectly = False
                                    ' Jumping out of Try and Using still runs the Using cleanup,
                                    ' so the progress form is disposed.
                                    GoTo Quick_Exit
                                End If
                            End If
                        Loop
                        .Close()
                    End With

                    ' Adjust the max value of the progress bar
                    frm_ProgressBar_evts.piMaxValue = iAllXMLElements

                    ' A new reader is needed because XmlReader is forward-only and the first one
                    ' is already at the end.
                    objectReader = XmlReader.Create(sXTSTFile_PathAndName)
                    With objectReader
                        Do While .EOF = False And bProgressBarClosedManually = False
                            .Read()

                            ' Keeps the raw, unmigrated name so the check below can compare the
                            ' original and the migrated name.
                            sKey_Attribute_Value = .Name      ' Reset the value
                            ' Migration depends on the file extension and maps older element names
                            ' onto the names that the element loader expects.
                            sElementName = mod_XMLHandling_MigrateXTID_XTST_XREPElementNames(.Name, Path.GetExtension(sXTSTFile_PathAndName))

                            If .NodeType = XmlNodeType.Element Then     ' Dieser Teil wird nur bei den Elementen abgearbeitet
                                ' The guard keeps the progress value at or below the maximum
                                ' counted in the first pass.
                                If iElementsCount < iAllXMLElements Then
                                    iElementsCount += 1
                                    frm_ProgressBar_evts.piCurrentValue = iElementsCount
                                End If
                                ' The loader may advance the shared reader, and it accumulates
                                ' fields of the current test case into c_TestCase.
                                bAddNewElement = mod_XMLHandling_LoadElementIntoClsAcceptanceTestIfNecessary(sElementName, objectReader, Path.GetExtension(sXTSTFile_PathAndName), c_TestCase)

                                ' A raw Test_Procedure element migrated to Procedure that left
                                ' sProcedure empty gets the default "Module".
                                If sKey_Attribute_Value = "Test_Procedure" Then
                                    If sElementName = "Procedure" Then
                                        If mod_Variables.clsAcceptanceTest.sProcedure = "" Then
                                            mod_Variables.clsAcceptanceTest.sProcedure = "Module"
                                        End If
                                    End If
                                End If

                            Else    'Hier kommt die Bearbeitung für den Rest
                                If .NodeType = XmlNodeType.Comment Then
                                    ' Comments skip all processing and go straight to DoEvents.
                                    GoTo jump_here
                                Else
                                    If .NodeType = XmlNodeType.EndElement Then      ' Test if we reached the end of a XML element
                                        ' We can only reach this point if there is nothing between readstart and endelement
                                        If sElementName.Contains("TestCase_") Then      ' Hier kommen wir nu erst hin wenn es einen TestCase_# gibt, aber noch keine hinzugefügt wurde.
                                            ' The fields are copied into fresh objects so that
                                            ' list entries do not share the reused c_TestCase.
                                            ' Measured value, comments and picture start empty,
                                            ' and the status starts as Status_Extern.
                                            Dim tmpTestCaseDetails As New mod_Variables.clsTestCaseDetails With {.sGroup = c_TestCase.TestCaseDetails.sGroup, .sTitle = c_TestCase.TestCaseDetails.sTitle, .sDescription = c_TestCase.TestCaseDetails.sDescription, .sRequirement = c_TestCase.TestCaseDetails.sRequirement, .sMode = c_TestCase.TestCaseDetails.sMode, .sUSINr = c_TestCase.TestCaseDetails.sUSINr, .sModuleNr = c_TestCase.TestCaseDetails.sModuleNr, .sInterlockbit = c_TestCase.TestCaseDetails.sInterlockbit, .sExpectedValue = c_TestCase.TestCaseDetails.sExpectedValue, .sMeasuredValue = String.Empty, .sMeasuredValueUnit = c_TestCase.TestCaseDetails.sMeasuredValueUnit, .sTolerance = c_TestCase.TestCaseDetails.sTolerance, .sComments = String.Empty, .sPictureFileNameAndPath = String.Empty}
                                            Dim tmpTestCase As New mod_Variables.clsTestCase With {.iStatus = mod_Enumerations.XREP_Status.Status_Extern, .sExecutionDate = String.Empty, .sExecutionTime = String.Empty, .TestCaseDetails = tmpTestCaseDetails}
                                            mod_Variables.clsAcceptanceTest.lstTestCases.Add(tmpTestCase)
                                            ' Resets the accumulator so the next TestCase_ element
                                            ' starts from empty fields.
                                            c_TestCase.ClearAllMember()
                                        End If
                                    End If
                                End If
                            End If

jump_here:
                            ' Keeps the progress form responsive and lets its Closed event set the
                            ' cancel flag between reads.
                            Application.DoEvents()
                        Loop

                        .Close()
                    End With
                    mod_Variables.clsAcceptanceTest.sTestCasesFile = sXTSTFile_PathAndName

                Catch ex As Exception
                    ' After the error is shown, execution continues below, so the stored paths are
                    ' still updated.
                    ShowMessage.ShowMessage.ShowMsg(ex, String.Empty, ShowMessage.ShowMsgImage.mcCRITICAL)
                    bLoadCorrectly = False
                    objectReader.Close()
                End Try

                mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False
                mod_Variables.ProjectWideVariables.sXTSTFile_PathAndName = sXTSTFile_PathAndName
                ' Runs after the full path was stored above, so sTestCasesFile ends up holding
                ' only the file name.
                mod_Variables.clsAcceptanceTest.sTestCasesFile = Path.GetFileName(sXTSTFile_PathAndName)

            End Using
        Else    ' File does not exist
            Dim sMessage As String = "The .xtst file (" & Path.GetFileName(sXTSTFile_PathAndName) & ") is not available."
            ShowMessage.ShowMessage.ShowMsg(sMessage, ShowMessage.ShowMsgImage.mcWARNING, "File not available.", "Microsoft Sans Serif", 8)
            ' Clears the stored path so no stale .xtst path remains after a failed open.
            mod_Variables.ProjectWideVariables.sXTSTFile_PathAndName = String.Empty
        End If

' Reached by every path, including the version refusal, to clear the loading flag and re-enable
' the form.
Quick_Exit:
        mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False

        mod_Functions.mod_Functions_Form_EnableTrue_DisableFalse(True)
        Return bLoadCorrectly
    End Function

    ''' <summary>
    ''' Returns True only when the report part loaded without error or cancel and the XPC7 load of
    ''' the same source also succeeded.
    ''' </summary>
    Friend Function mod_XMLHandling_LoadXREPFile(ByVal sXREPFile_PathAndName As String) As Boolean
        Dim objectReader As XmlReader
        Dim bAddNewElement As Boolean = False
        Dim bLoadFurtherFileXPC7 As Boolean = False
        Dim iAllXMLElements As Integer = 0      ' All XML elements of given file
        Dim iElementsCount As Integer = 0       ' Elements from the beginning to here
        Dim sElementName As String = String.Empty
        ' Starts True and becomes False only when a report marker is found as plain text.
        Dim bFileIsEncrypted As Boolean = True
        Dim sTempFilePathAndName As String = String.Empty
        Dim sXPC7File As String = String.Empty
        Dim bReportMarkerFound As Boolean = False
        Dim c_TestCase As New mod_Variables.clsTestCase
        Dim xmlLineInfo As IXmlLineInfo = Nothing
        ' The three cancel flags and the version flag are combined at Quick_Exit to choose the
        ' message and to decide success.
        Dim bLoadingCancelledDueToFileError As Boolean = False
        Dim bLoadingCancelledDueToException As Boolean = False
        Dim bLoadingCancelledDueToMissingFile As Boolean = False
        Dim bVersionNumberNotAllowed As Boolean = False

        ' When the file is missing, nothing is disabled or flagged, so that path jumps past
        ' Quick_Exit.
        If File.Exists(sXREPFile_PathAndName) Then
            ' From here on we can start to load the file. To prevent errors In the m_showmessage when loading is running, ignore them
            mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = True
            mod_Functions.mod_Functions_Form_EnableTrue_DisableFalse(False)

            ' Check if we have a file that has "PowerConfigAdvanced_ReportFile_XREP" in the file
            Dim sAllLines() As String = File.ReadAllLines(sXREPFile_PathAndName)
            ' The whole file is scanned as text lines. Either marker string anywhere marks the
            ' file as readable plain XML.
            For Each sLine As String In sAllLines
                If sLine.Contains("PowerConfigAdvanced_ReportFile_XREP") Or sLine.Contains("Power_Config_Advanced_Configuration_Report_File") Then
                    bFileIsEncrypted = False
                    bReportMarkerFound = True
                    Exit For
                End If
            Next

            If Not bFileIsEncrypted Then
                If Not bReportMarkerFound Then
                    ' No report content -> quit
                    Dim sMessage As String = "This file does not contain any part of report information."
                    ShowMessage.ShowMessage.ShowMsg(sMessage, ShowMessage.ShowMsgImage.mcCRITICAL, "No report content in file", "Microsoft Sans Serif", 8)
                    GoTo Quick_Exit_Without_Deletion_Of_The_Temp_File
                End If
                ' File is not encrypted, so read it directly.
                sXPC7File = sXREPFile_PathAndName
            Else
                ' File is encrypted so decrypt and copy it into a temporary file
                ' We need to decrypt the .xrep file into temporary file,
                ' otherwise we will not be able to read the file via xml reader
                sTempFilePathAndName = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced\" & Path.GetFileName(sXREPFile_PathAndName)

                ' The decrypted copy goes to the PowerConfigAdvanced folder under
                ' LocalApplicationData, keeping the original file name. A result greater than zero
                ' counts as success.
                If mod_EncryptOrDecrypt.DecryptFile(sXREPFile_PathAndName, sTempFilePathAndName, "<FILE_PASSWORD>") > 0 Then
                    ' File exists and decrypted correctly
                    sXPC7File = sTempFilePathAndName
                Else
                    ' Something went wrong, do not load the file
                    sTempFilePathAndName = String.Empty
                    ' Reset here because the jump below bypasses Quick_Exit, where this flag is
                    ' otherwise cleared.
                    mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False
                    Dim sMessage As String = "The .xrep file (" & Path.GetFileName(sXREPFile_PathAndName) & ") could not be read." & vbNewLine
                    sMessage &= "The currently open configuration has not been changed."
                    ShowMessage.ShowMessage.ShowMsg(sMessage, ShowMessage.ShowMsgImage.mcCRITICAL, "File not readable", "Microsoft Sans Serif", 8)
                    ' No temporary file needs deleting here, and the form is re-enabled at the
                    ' jump target.
                    GoTo Quick_Exit_Without_Deletion_Of_The_Temp_File
                End If
            End If

            bProgressBarClosedManually = False
            ' Unlike the .xtst loader, this form is not in a Using block; it is disposed at
            ' Dispose_ProgressBar.
            frm_ProgressBar_evts = New frm_ProgressBar(New ProgressBarEventArgs(2, "Please wait while loading .xrep file. This may take several seconds.", 0, 0, "elements", True, True), 0, 0)

            ' The acceptance-test object is cleared before either pass reads the file.
            mod_Variables.clsAcceptanceTest.ClearAllMember()

            ' First pass: counts elements, checks the version and stops at the end of TestCases.
            objectReader = XmlReader.Create(sXPC7File)

            Try

                With objectReader
                    Do While .EOF = False And bProgressBarClosedManually = False
                        .Read()
                        xmlLineInfo = CType(objectReader, IXmlLineInfo)

                        ' The migrated name is used so the TestCases end tag is still recognised
                        ' under older element names.
                        sElementName = mod_XMLHandling_MigrateXTID_XTST_XREPElementNames(.Name, Path.GetExtension(sXPC7File))

                        If .NodeType = XmlNodeType.Element Then     ' Dieser Teil wird nur bei den Elementen abgearbeitet
                            iAllXMLElements += 1

                            ' The XREP Log content was created with an earlyer version. So we have an "old" structure which we migrate to a "new" structure.
                            ' A new structure can also be a new name -> then we need to migrate it.
                            ' Step 1: Migrate the node name.
                            ' Step 2: Migrate node values if necessary with a command class.

                            If .Name = "PCA_Version" Then
                                If Not mod_Functions_CheckIfItIsAllowedToOpenThisFile(.ReadElementContentAsString) Then
                                    .Close()
                                    bVersionNumberNotAllowed = True
                                    ' No further message follows at Quick_Exit because the version
                                    ' check already informed the user.
                                    GoTo Quick_Exit
                                End If
                            End If
                        ElseIf .NodeType = XmlNodeType.EndElement Then      ' Abarbeitung testen ob .end element oder comment kommt. Dann mit Do Until weiter
                            If sElementName = "TestCases" Then
                                ' Elements after TestCases are not counted, which matches the
                                ' second pass stopping at the same point.
                                Exit Do
                            End If
                        End If

                    Loop
                    .Close()
                End With
            Catch ex As Exception
                bLoadingCancelledDueToFileError = True
                ' The reader's line information pinpoints where parsing failed.
                Dim xmlLineInfo2 As IXmlLineInfo = CType(objectReader, IXmlLineInfo)
                ShowMessage.ShowMessage.ShowMsg(ex, "File line number {" & xmlLineInfo2.LineNumber & "}" & vbNewLine & "File line position {" & xmlLineInfo2.LinePosition & "}", ShowMessage.ShowMsgImage.mcCRITICAL)
                objectReader.Close()
                ' The file-error flag makes Quick_Exit show the "file corrupted" message and skip
                ' the XPC7 load.
                GoTo Quick_Exit
            End Try

            ' Adjust the max value of the progress bar
            frm_ProgressBar_evts.piMaxValue = iAllXMLElements

            ' Stays empty unless Quick_Exit records a successful load, and the directory update
            ' below checks exactly that.
            mod_Variables.ProjectWideVariables.sXREPFile_PathAndName = String.Empty     ' This variable is used in mod_XMLHandling_LoadElementIntoClsAcceptanceTestIfNecessary to identify if we are currently loading a file.
            ' Second pass over the same source, because the first reader is exhausted.
            objectReader = XmlReader.Create(sXPC7File)
            Try

                With objectReader
                    Do While .EOF = False And bProgressBarClosedManually = False
                        .Read()
                        xmlLineInfo = CType(objectReader, IXmlLineInfo)

                        sElementName = mod_XMLHandling_MigrateXTID_XTST_XREPElementNames(.Name, Path.GetExtension(sXPC7File))
                        ' Any node whose raw name contains "log_" sets the procedure to "Module".
                        If .Name.Contains("log_") Then
                            mod_Variables.clsAcceptanceTest.sProcedure = "Module"
                        End If

                        If .NodeType = XmlNodeType.Element Then     ' Dieser Teil wird nur bei den Elementen abgearbeitet
                            If iElementsCount < iAllXMLElements Then
                                iElementsCount += 1
                                frm_ProgressBar_evts.piCurrentValue = iElementsCount
                            End If
                            ' The element loader may move the reader forward while it fills
                            ' c_TestCase.
                            bAddNewElement = mod_XMLHandling_LoadElementIntoClsAcceptanceTestIfNecessary(sElementName, objectReader, Path.GetExtension(sXPC7File), c_TestCase)

                        Else    'Hier kommt die Bearbeitung für den Rest
                            If .NodeType = XmlNodeType.Comment Then
                                GoTo jump_here
                            Else
                                If .NodeType = XmlNodeType.EndElement Then      ' Test if we reached the end of a XML element
                                    ' We can only reach this point if there is nothing between readstart and end element
                                    If sElementName.Contains("TestCase_") Then      ' Hier kommen wir nu erst hin wenn es einen TestCase_# gibt, aber noch keine hinzugefügt wurde.
                                        ' Unlike the .xtst loader, every field is copied,
                                        ' including results, comments and picture.
                                        Dim tmpTestCaseDetails As New mod_Variables.clsTestCaseDetails With {
                                            .sGroup = c_TestCase.TestCaseDetails.sGroup,
                                            .sTitle = c_TestCase.TestCaseDetails.sTitle,
                                            .sDescription = c_TestCase.TestCaseDetails.sDescription,
                                            .sRequirement = c_TestCase.TestCaseDetails.sRequirement,
                                            .sMode = c_TestCase.TestCaseDetails.sMode,
                                            .sUSINr = c_TestCase.TestCaseDetails.sUSINr,
                                            .sModuleNr = c_TestCase.TestCaseDetails.sModuleNr,
                                            .sInterlockbit = c_TestCase.TestCaseDetails.sInterlockbit,
                                            .sExpectedValue = c_TestCase.TestCaseDetails.sExpectedValue,
                                            .sMeasuredValue = c_TestCase.TestCaseDetails.sMeasuredValue,
                                            .sMeasuredValueUnit = c_TestCase.TestCaseDetails.sMeasuredValueUnit,
                                            .sTolerance = c_TestCase.TestCaseDetails.sTolerance,
                                            .sComments = c_TestCase.TestCaseDetails.sComments,
                                            .sPictureFileNameAndPath = c_TestCase.TestCaseDetails.sPictureFileNameAndPath
                                        }
                                        ' Status and execution date and time come from the file
                                        ' rather than defaults.
                                        Dim tmpTestCase As New mod_Variables.clsTestCase With {
                                            .iStatus = c_TestCase.iStatus,
                                            .sExecutionDate = c_TestCase.sExecutionDate,
                                            .sExecutionTime = c_TestCase.sExecutionTime,
                                            .TestCaseDetails = tmpTestCaseDetails
                                        }
                                        mod_Variables.clsAcceptanceTest.lstTestCases.Add(tmpTestCase)
                                        ' Clears the accumulator for the next test case.
                                        c_TestCase.ClearAllMember()
                                    ElseIf sElementName.Contains("TestCases") And Not sElementName.Contains("File") Then
                                        ' Ends the report part at the TestCases end tag. A name
                                        ' that also contains "File", such as TestCasesFile, does
                                        ' not stop the loop.
                                        Exit Do
                                    End If
                                End If
                            End If
                        End If

jump_here:
                        ' Lets the progress form repaint and raise its Closed event, which cancels
                        ' via bProgressBarClosedManually.
                        Application.DoEvents()
                    Loop

                    .Close()
                End With
            Catch ex As Exception
                bLoadingCancelledDueToException = True
                Dim xmlLineInfo2 As IXmlLineInfo = CType(objectReader, IXmlLineInfo)
                ' Element count, element name and line position are shown to help locate the
                ' failing XML.
                ShowMessage.ShowMessage.ShowMsg(ex, "Number of currently read XML elements {" & iElementsCount & "}" & vbNewLine & "Element Name {" & sElementName & "}" & vbNewLine & "File line number {" & xmlLineInfo2.LineNumber & "}" & vbNewLine & "File line position {" & xmlLineInfo2.LinePosition & "}", ShowMessage.ShowMsgImage.mcCRITICAL)
                objectReader.Close()
            End Try
        Else
            ' File does not exist
            Dim sMessage As String = "The .xrep file (" & sXREPFile_PathAndName & ") is not available."
            ShowMessage.ShowMessage.ShowMsg(sMessage, ShowMessage.ShowMsgImage.mcWARNING, "File not available.", "Microsoft Sans Serif", 8)
            bLoadingCancelledDueToMissingFile = True
            ' Skips Quick_Exit, because nothing was flagged or loaded.
            GoTo Dispose_ProgressBar
        End If

' Reached after both passes or after an early failure; only the no-flag case counts as success.
Quick_Exit:
        mod_Variables.ProjectWideVariables.bCurrentlyLoadingFile = False
        If bVersionNumberNotAllowed = False Then
            ' Success records the .xrep path and allows the XPC7 load further down.
            If bLoadingCancelledDueToFileError = False And bLoadingCancelledDueToException = False And bProgressBarClosedManually = False Then
                mod_Variables.ProjectWideVariables.sXREPFile_PathAndName = sXREPFile_PathAndName
                bLoadFurtherFileXPC7 = True
            ElseIf bLoadingCancelledDueToFileError = True And bLoadingCancelledDueToException = False And bProgressBarClosedManually = False Then
                Dim sMessage As String = "Due to an error in the (" & sXREPFile_PathAndName & ") report file, the loading process was terminated prematurely." & vbNewLine
                sMessage &= "The currently open configuration has not been changed."
                ShowMessage.ShowMessage.ShowMsg(sMessage, ShowMessage.ShowMsgImage.mcWARNING, "File corrupted", "Microsoft Sans Serif", 8)
            ElseIf bLoadingCancelledDueToFileError = False And bLoadingCancelledDueToException = True And bProgressBarClosedManually = False Then
                Dim sMessage As String = "Due to an error in the (" & sXREPFile_PathAndName & ") report file, the loading process was terminated prematurely." & vbNewLine
                sMessage &= "The currently open configuration has not been changed."
                ShowMessage.ShowMessage.ShowMsg(sMessage, ShowMessage.ShowMsgImage.mcWARNING, "File corrupted", "Microsoft Sans Serif", 8)
            ElseIf bLoadingCancelledDueToFileError = False And bLoadingCancelledDueToException = False And bProgressBarClosedManually = True Then
                ' A user cancel is detected through the flag set by the progress form's close
                ' event.
                Dim sMessage As String = "The loading process was canceled by the user." & vbNewLine
                sMessage &= "The currently open configuration has not been changed."
                ShowMessage.ShowMessage.ShowMsg(sMessage, ShowMessage.ShowMsgImage.mcWARNING, "Loading process canceled", "Microsoft Sans Serif", 8)
            Else
                ' Any other combination, with more than one flag set, ends here.
                Dim sMessage As String = "We should not be here" & vbNewLine
                sMessage &= "mod_XMLFileHandling_LoadXREPFile"
                ShowMessage.ShowMessage.ShowMsg(sMessage, ShowMessage.ShowMsgImage.mcWARNING, "Debug!!", "Microsoft Sans Serif", 8)
            End If
        End If

        ' Only set the clsAcceptanceTest.sTestDirectoryPathAndName if we were successful in loading the file.
        If mod_Variables.ProjectWideVariables.sXREPFile_PathAndName <> String.Empty Then
            ' The test directory is taken from the .xrep path that a successful load stored.
            mod_Variables.clsAcceptanceTest.sTestDirectoryPathAndName = Path.GetDirectoryName(mod_Variables.ProjectWideVariables.sXREPFile_PathAndName)
        End If

Dispose_ProgressBar:
        ' The flag is reset so the next load starts without a pending cancel.
        If bProgressBarClosedManually Then
            bProgressBarClosedManually = False
        Else
            ' If the form was closed manually, there is no need to close it again
            If Not frm_ProgressBar_evts Is Nothing Then
                frm_ProgressBar_evts.Dispose()
            End If
        End If

        If bLoadFurtherFileXPC7 Then
            ' The progress form is already disposed before the XPC7 loader reads the same XML
            ' source, the original or the decrypted copy.
            bLoadFurtherFileXPC7 = mod_XMLHandling_LoadXPC7File(sXPC7File)
            ' Set the path of the XPC7 file
            If bLoadFurtherFileXPC7 Then
                ' Stores the .xrep path rather than the temporary path, because the temporary copy
                ' is deleted next.
                mod_Variables.ProjectWideVariables.sXPC7File_PathAndName = sXREPFile_PathAndName
            End If
        End If

        If sTempFilePathAndName <> String.Empty Then
            ' Deleted only after the XPC7 load, which may still read this temporary copy.
            File.Delete(sTempFilePathAndName)
        End If

Quick_Exit_Without_Deletion_Of_The_Temp_File:
        ' Every exit, including the early ones, re-enables the form here.
        mod_Functions.mod_Functions_Form_EnableTrue_DisableFalse(True)
        ' False whenever the report part failed, was cancelled or refused, or the XPC7 load
        ' failed.
        Return bLoadFurtherFileXPC7
    End Function
#End Region
End Module
End Namespace
