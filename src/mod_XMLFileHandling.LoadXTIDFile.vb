Imports System.Xml                              'XML file format
Imports System.Xml.XPath                        'Needed for selecting nodes in XPath
Imports System.ComponentModel                   'needed for the Custom Editor
Imports System.Drawing.Design                   'needed for the Custom Editor
Imports System.Reflection                       'needed for printing
Imports System.IO                               'needed for displaying the content of a .csv file
Imports System.Text                             'needed to convert string to binary
Imports System.Globalization                    'needed for all SoftEng related files
Imports System.IO.File
Imports ACU_Controls
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Module mod_XMLFileHandling

#Region "Events"

    'Implemented by the frm_Setup
    Event evthdl_mod_XMLFileHandling_frm_Setup_CompareExpectedUSIModuleConnection_Click As evthdl_mod_XMLFileHandling_frm_Setup_CompareExpectedUSIModuleConnection_ClickEventHandler

#End Region

#Region "Functions"

    ''' <summary>
    ''' Raises the event that starts the MDS read, then blocks until the read has both started and
    ''' finished. The only way out of the loop is the Return, so this never returns False.
    ''' </summary>
    Private Function mod_XMLFileHandling_StartReadingTheMDSAndWaitUntilItHasBeenEvaluated() As Boolean

        'This event starts reading the MDS from the MDSD main form
        RaiseEvent evthdl_mod_XMLFileHandling_frm_Setup_CompareExpectedUSIModuleConnection_Click(Nothing, EventArgs.Empty)

        'This stopwatch runs until reading the MDS has started
        Dim loStopWatch As Stopwatch = Stopwatch.StartNew

        ' Application.DoEvents inside the loop keeps the form processing messages while this
        ' method holds the UI thread.
        Do

            ' The stopwatch's time is never read; IsRunning only records whether the start of
            ' reading (a non-zero status flag) has been seen yet.
            If loStopWatch.IsRunning And ProjectWideVariables.iStatusFlags_ReadingMDS <> 0 Then

                loStopWatch.Stop()

            End If

            ' Requiring the stopwatch to be stopped means a flag that is still 0 before reading
            ' has begun does not end the wait early.
            If (Not loStopWatch.IsRunning And ProjectWideVariables.iStatusFlags_ReadingMDS = 0) Then
                'If everything worked fine ...

                Return True

            End If

            'And meanwhile do other threads
            Application.DoEvents()

        Loop

    End Function

    ''' <summary>
    ''' This function takes care of the different Mux items available in the adv. project NxxAS only,
    ''' depending on the type of module (XPC7) selected. If a ComboBox item (Mux-command) stored
    ''' in an .mpa file note exists exactly the same way in the ComboBox controls collection item list,
    ''' then the index of this item in the ComboBox will be returned to the caller function so that it
    ''' can set the index for the ComboBox accordingly.
    ''' If no ComboBox controls collection item equivalent exists compared to the one set in the .mpa file,
    ''' then the default index (0) for the ComboBox will be returned, and the caller function must set the
    ''' ComboBox accordingly with the index 0 as default.
    ''' This function also displays a small info message about the changes detected above explained mentioned.
    ''' </summary>
    ''' <param name="sXPC7MuxItem">The XPC7 mux item set in the .mpa file. MainItem/SubItem{UpDownvalue}.
    ''' For example "Prio {1} Elsymax HF Module 2x (1 capacitor bank) ZIP LEM_A 2~5" or 
    ''' "Prio {0} Elsymax LF Module 2x (2 capacitor banks) ZIP LEM_A 2~5 and LEM_B 3~5"</param>
    ''' <param name="sFormName">The form name on which the ComboBox control is located</param>
    ''' <param name="sTabPageName">The tab page name of the control.</param>
    ''' <param name="sControlName">The control name.</param>
    ''' <param name="iControlSelectedIndex">The current Index of the control as set in the .mpa file.</param>
    ''' <param name="cboObjCollection">Reference to the ComboBox Items parameter list in the form
    ''' (e.GetItems(GetType(object), cboMux.Items) -> Object (Collection[0... x])</param>
    ''' <returns>This function returns the index that will be set in the ComboBox Items collection on the current 
    ''' control.</returns>
    Friend Function mod_XMLFileHandling_CompareMuxControlComboBoxItemsAndChangeIndexIfNeeded(sXPC7MuxItem As String, iUSINr As Integer, iModuleNr As Integer, sFormName As String, sTabPageName As String, sControlName As String, iControlSelectedIndex As Integer, cboObjCollection As ComboBox.ObjectCollection, ByRef sWarnings As String, ByRef bDoNotContinueToDisplayMessagesOfTheSameType As Boolean) As Integer

        'This array holds the ComboBox items of the Mux ComboBox.
        Dim sTempComboBoxArray(cboObjCollection.Count - 1) As String

        'Here we are copying the ComboBox items to the array
        cboObjCollection.CopyTo(sTempComboBoxArray, 0)

        ' The selected-index check below reads sTempComboBoxArray(iControlSelectedIndex) only for
        ' an index from 0 to Count - 1; any other index is searched by item text. CopyTo into a
        ' String array requires every ComboBox item to be a String.
        Dim sTempComboBoxStucture As String = String.Empty

        'Here is a list of the original items of the ComboBox
        For i As Integer = 0 To cboObjCollection.Count - 1

            ' This builds a list used only in the WARNING text. Items "A" and "B" give "- A" &
            ' vbCrLf & "- B" & vbCrLf.
            sTempComboBoxStucture &= "- " & sTempComboBoxArray(i) & vbCrLf

        Next

        'The default setting for the ComboBox item index will be 0.
        Dim iReturnIndex As Integer = 0

        'First check if ther is no change or not
        If iControlSelectedIndex >= 0 AndAlso iControlSelectedIndex < sTempComboBoxArray.Length AndAlso sXPC7MuxItem = sTempComboBoxArray(iControlSelectedIndex) Then

            'if there is no change, the caller code will change the index of the ComboBox not 
            'here but in the caller code, so just return the index again.
            iReturnIndex = iControlSelectedIndex

        Else 'If the control's indexing is different now ...

            'Initialize the info message
            Dim sInfoMessage As String = String.Empty

            'Checks respective item of the Items collection,
            For i As Integer = 0 To cboObjCollection.Count - 1

                'If the MpaItem exists in the controls collection ...
                If sTempComboBoxArray(i) = sXPC7MuxItem Then

                    'Remember it changed so in return we can then save it to the init file
                    sInfoMessage = vbCrLf & "NOTE: There was a problem loading the configuration file:" & vbCrLf & _
                                   "On form {" & sFormName & "}" & vbCrLf & _
                                   "correlated to Module {" & iModuleNr.ToString & "} connected to USI {" & iUSINr.ToString & "}" & vbCrLf & _
                                   "on Tab Page {" & sTabPageName & "}" & vbCrLf & _
                                   "Control {" & sControlName & "}" & vbCrLf & _
                                   "has the Item {" & sXPC7MuxItem & "} with Index {" & iControlSelectedIndex.ToString & "} selected." & vbCrLf & _
                                   "This Item has been moved to Index {" & i & "}." & vbCrLf & _
                                   "The Index of this Item was adapted automatically to new Item position."

                    'return the commands Index if the command in the .mpa is contained
                    'in the dropdown list items
                    iReturnIndex = i

                    ' The first match wins, so if the same text appears twice, the lower index is
                    ' returned.
                    Exit For

                End If

            Next

            'If the exact same Mux combo box item cannot be found ...
            If sInfoMessage = String.Empty Then

                'Remember the change here only for the message the values that will be displayed:
                '1. the module connected to the current USI. (ModuleNr.ToString)
                '2. the tab page name (sTabPagName)
                '3. the control (sControlName)
                '4. the current index of the control (iControlSelectedIndex)
                sInfoMessage = vbCrLf & "WARNING: There was a problem loading the configuration file:" & vbCrLf & _
                               "On form {" & sFormName & "}" & vbCrLf & _
                               "correlated to Module {" & iModuleNr.ToString & "} connected to USI {" & iUSINr.ToString & "}" & vbCrLf & _
                               "on Tab Page {" & sTabPageName & "}" & vbCrLf & _
                               "Control {" & sControlName & "}" & vbCrLf & _
                               "has the Item {" & sXPC7MuxItem & "} with Index {" & iControlSelectedIndex.ToString & "} selected." & vbCrLf & _
                               "This Item has no equivalent in the current PCA version." & vbCrLf & _
                               "Therefor, the Index for this ComboBox is set to default {0} (" & cboObjCollection.Item(0).ToString & ")!" & vbCrLf & _
                               "Other possible items are:" & vbCrLf & _
                               sTempComboBoxStucture & vbCrLf

            End If

            'Show the message about what happened above if the messages will not be deactivated
            If bDoNotContinueToDisplayMessagesOfTheSameType = False Then

                'This message informs the user that a summary of all problems will follow at the end of the loading process.
                Dim sMessageText As String = sInfoMessage & vbCrLf & _
                                    "At the end of the loading process you will get a summary of all problems/notes." & vbCrLf & _
                                    "This message included. You can save or print these."

                'Create some additional text to show the information....
                Dim sMessage_2ndText As String = "Click ""Ignore"" if further messages of this type are not to be displayed."

                'Show the message on the screen
                If ShowMsg(sMessageText, _
                        sMessage_2ndText, _
                        ShowMsgImage.Exclamation, _
                        ShowMsgButtons.XIgnore__Cancel_Help, _
                        ShowMsgDefaultButton.Button1_Default, _
                        "Loading Mux Item note.", _
                        "Microsoft Sans Serif", 8) = Windows.Forms.DialogResult.Ignore Then

                    'Set the boolean to true to not show this type of message again.
                    bDoNotContinueToDisplayMessagesOfTheSameType = True

                End If
            End If

            'Add the message to the summary of all warnings
            sWarnings += sInfoMessage & vbCrLf & "---------------" & vbCrLf & vbCrLf

        End If

        ' The return value is iControlSelectedIndex when the item is unchanged, its new index when
        ' it has moved, and 0 when it no longer exists. Only the last two cases append to
        ' sWarnings. The dialog is skipped once the caller's flag is True, but sWarnings still
        ' grows.
        Return iReturnIndex

    End Function

    ''' <summary>
    ''' This function extracts the name of the folder that contains the given file and stores it
    ''' project-wide as the folder that contains everything that belongs to the current power supply unit.
    ''' </summary>
    ''' <param name="sFilePathAndName">The XPC7 Path and file name (*.mpa)</param>
    ''' <returns>True if a file path and name was given</returns>
    Private Function mod_XMLFileHandling_SetOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit(ByVal sFilePathAndName As String) As Boolean

        'Initialize the return value
        Dim bReturnValue As Boolean = False

        ' In Visual Basic, Nothing compares equal to String.Empty, so both return False and leave
        ' the project-wide folder name untouched.
        If sFilePathAndName <> String.Empty Then

            Dim iStartIndex As Integer
            Dim iStopIndex As Integer

            ' Only "\" is treated as a separator; a path written with "/" finds no separator here.
            iStartIndex = sFilePathAndName.LastIndexOf("\"c)

            ' With no "\" in the path, the project-wide folder name keeps its previous value, but
            ' the function still returns True.
            If iStartIndex <> -1 Then

                'this string holds the Project Name and the path where to save or search project related files
                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit = sFilePathAndName.Substring(0, iStartIndex)

                ' This searches the already shortened string, so it finds the separator in front
                ' of the containing folder.
                iStopIndex = ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit.LastIndexOf("\"c)

                ' For "C:\Units\PSU01\file.mpa", iStartIndex is 14 and the shortened string is
                ' "C:\Units\PSU01". iStopIndex is 8, so Substring(9, 5) gives "PSU01". For
                ' "C:\file.mpa", the shortened string is "C:", which has no "\", so the else
                ' branch stores "C".
                If (iStopIndex <> -1) Then
                    'Start + 1 because the character "\" is not wanted here.
                    ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit = _
                        ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit.Substring(iStopIndex + 1, iStartIndex - iStopIndex - 1)
                Else

                    'Set it to the first character of the path
                    ProjectWideVariables.sOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit = sFilePathAndName.Substring(0, 1)

                End If

            End If
            bReturnValue = True

        End If

        Return bReturnValue

    End Function

    ''' <summary>
    ''' The user can load an XTID file again which holds important test case related information.
    ''' The information loaded from this input file will be saved in an output file once everything has been
    ''' tested and the final output file will be saved.
    ''' An XTID file does not necessarily need MUT, the FG number etc. as this information will be stored in the output file
    ''' together with the workfile name and The serial number, etc.
    ''' The input file contains the information which is needed for a tester device, not the UUT.
    ''' </summary>
    ''' <param name="sFilePathAndName"></param>
    ''' <param name="clsTIDFileData"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' This function does not reset the clsXTIDFileData class structure. It just fills the information
    ''' found in the file in the already existing class.
    ''' </remarks>
    Friend Function mod_XMLHandling_LoadXTIDFile(ByVal sFilePathAndName As String, ByRef clsTIDFileData As clsXTIDFileData) As Boolean

        'Initilaize the return value
        Dim bReturnValue As Boolean = False

        'Create an object reader from the selected XML dfile 
        Dim LoXmlRead As XmlReader

        'Holds the migrated name of the current element
        Dim sCurrentElementName As String = String.Empty

        'tries to load the file if it exists at the given path
        If File.Exists(sFilePathAndName) Then

            'Create the new object reader with the stated sfilename
            LoXmlRead = XmlReader.Create(sFilePathAndName)

            ' This runs only when the file exists and before any element is read, so it happens
            ' even if parsing fails later. Fields of clsTIDFileData that the file does not contain
            ' keep their previous values.
            clsAcceptanceTest.ClearAllXTIDMember()

            Try
                'Then read the XML file definitions
                With LoXmlRead

                    Dim bElementWasRead As Boolean = False
                    Do Until .EOF

                        If Not bElementWasRead Then .Read()
                        bElementWasRead = False

                        ' The name is migrated for every node, not only for elements. The
                        ' extension (for example ".xtid") changes the result only for Test_Date
                        ' and log_Date.
                        sCurrentElementName = mod_XMLHandling_MigrateXTID_XTST_XREPElementNames(.Name, Path.GetExtension(sFilePathAndName))

                        If Not .NodeType = XmlNodeType.Element Then Continue Do

                        ' An element's migrated name is empty only when its original name was
                        ' empty.
                        If (sCurrentElementName.Length <= 0) Then Continue Do

                        With LoXmlRead

                            ' Only these eight names are stored. Because matching happens after
                            ' migration, both "log_TesterName" and "Tester_Name" end up in
                            ' sResponsiblePerson. Every other element, such as "Procedure", is
                            ' passed over.
                            bElementWasRead = True
                            If sCurrentElementName = "ResponsiblePerson" Then
                                clsTIDFileData.sResponsiblePerson = .ReadElementString()

                            ElseIf sCurrentElementName = "Company" Then
                                clsTIDFileData.sCompany = .ReadElementString()

                            ElseIf sCurrentElementName = "Location" Then
                                clsTIDFileData.sLocation = .ReadElementString()

                            ElseIf sCurrentElementName = "Street" Then
                                clsTIDFileData.sStreet = .ReadElementString()

                            ElseIf sCurrentElementName = "ZIPCode" Then
                                clsTIDFileData.sZIPCode = .ReadElementString()

                            ElseIf sCurrentElementName = "City" Then
                                clsTIDFileData.sCity = .ReadElementString()

                            ElseIf sCurrentElementName = "FGNumber" Then
                                clsTIDFileData.sFGNumber = .ReadElementString()

                            ElseIf sCurrentElementName = "Instruments" Then
                                clsTIDFileData.sInstruments = .ReadElementString()

                            Else
                                bElementWasRead = False

                            End If

                        End With

                    Loop
                    .Close()

                End With

                ' True only when the whole file was read without an exception. After an exception
                ' the result is False, but fields assigned before the error keep their new values.
                bReturnValue = True

            Catch ex As Exception

                ShowMsg(ex)

            Finally

                LoXmlRead.Close()

            End Try

        Else

            ' When the file is missing, nothing has been cleared or read, and the function returns
            ' False.
            ShowMsg("The XTID file (" & Path.GetFileName(sFilePathAndName) & ") is not available.", _
                    "", _
                    ShowMsgImage.None, _
                    ShowMsgButtons.OK, _
                    ShowMsgDefaultButton.Button3_Default, _
                    "", _
                    "Microsoft Sans Serif", 8)

        End If

        Return bReturnValue

    End Function

    ''' <summary>
    ''' Depending on the Xml file version not all files are equally formatted.
    ''' In order that a XTID file that is loaded into clsAcceptanceTest, the element field is variable and 
    ''' will depend on the Power Supply type selected and perhaps also on the file version. To make sure new files will
    ''' be equally formatted the old elements will be migrated to new elements names.
    ''' </summary>
    ''' <param name="sOldElementName"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' Within the XTID, XTST and XREP file these elements have different names. To have everything in a comparable
    ''' format for the HTML generating procedure we will migrate all element names of the files named above into one
    ''' common used element name.
    ''' </remarks>
    Friend Function mod_XMLHandling_MigrateXTID_XTST_XREPElementNames(ByVal sOldElementName As String, ByVal sFileExtension As String) As String

        'This check is only made with the XTID, XREP and the XTST file.
        'Old file extension            New file extension and element names due to migration
        '---------------------------------------------------------------------------------------------------
        'XTID files have element names like Test_Procedure.
        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Procedure"
        'XTST files have element names like log_Customer / Test_Customer.
        'XTST files have element names like log_Manufacturer / Test_Manufacturer.
        'Depending on the Xml file version not all files are equally formatted.
        'XREP files have elements names like Test_Result.
        'In order that a XTST file that is loaded into clsAcceptanceTest, the element field is variable and 
        'will depend on the Power Supply type selected and perhaps also on the file version. To make sure new files will
        'be equally formatted the old elements will be migrated to new elements names.

        'XTID files have element names like Test_Procedure.
        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Procedure"
        If sOldElementName = "Test_Procedure" Then Return "Procedure"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "DateTime" (Original: "%date% - %time%")
        'XTST file                     XTST element "ExecutionDate" (date and time of the test execution)
        If (sOldElementName = "Test_Date" Or sOldElementName = "log_Date") Then
            ' The test is case-insensitive, so ".xtst" and ".XTST" both give "ExecutionDate". Any
            ' other extension, including the empty one Path.GetExtension returns for a file
            ' without an extension, gives "DateTime".
            If sFileExtension.ToLower.Contains("xtst") Then
                Return "ExecutionDate"
            Else
                Return "DateTime"
            End If
        End If

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "PSPCode"
        If sOldElementName = "PSP_Code" Then Return "PSPCode"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "CID"
        If sOldElementName = "CID" Then Return "CID"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Location"
        If sOldElementName = "Test_Location" Or sOldElementName = "log_Location" Then Return "Location"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Street"
        If sOldElementName = "Test_Street" Or sOldElementName = "log_Street" Then Return "Street"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ZIPCode"
        If sOldElementName = "Test_ZIP" Or sOldElementName = "log_ZIP" Then Return "ZIPCode"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "City"
        If sOldElementName = "Test_City" Or sOldElementName = "log_City" Then Return "City"

        'XTID File ext. ".xtid"        XTST Element "CustomerRepresentatives"
        If sOldElementName = "Customer_Personal" Then Return "CustomerRepresentatives"

        'XTID File ext. ".xtid"        XTST Element "ManufacturerRepresentatives"
        If sOldElementName = "Manufacturer_Personal" Then Return "ManufacturerRepresentatives"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Instruments"
        If sOldElementName = "log_Instruments" Then Return "Instruments"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "LoadName"
        If sOldElementName = "Test_LoadName" Then Return "LoadName"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "LoadInductance"
        If sOldElementName = "Test_LoadInductance" Then Return "LoadInductance"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "LoadResistor"
        If sOldElementName = "Test_LoadResistor" Then Return "LoadResistor"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ModuleUnderTest"
        If sOldElementName = "log_MUT" Then Return "ModuleUnderTest"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "FGNumber"
        If sOldElementName = "log_FG_NR" Or sOldElementName = "FG_Nr" Then Return "FGNumber"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ResponsiblePerson"
        If sOldElementName = "log_TesterName" Or sOldElementName = "Tester_Name" Then Return "ResponsiblePerson"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Company"
        If sOldElementName = "log_CompanyName" Or sOldElementName = "Company_Name" Then Return "Company"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid"        XTST File ext. ".xtst"
        If sOldElementName = "Test_ListFileName" Or sOldElementName = "log_ListFileName" Then Return "TestCasesFile"

        'XTID File ext. ".xtid"        XTST File ext. ".xtst" XTST element name "Group"
        'XREP File ext. ".xrep" XREP element name "Group"
        If sOldElementName = "Test_GroupName" Then Return "Group"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Title"
        If sOldElementName = "Test_Name" Then Return "Title"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Description"
        If sOldElementName = "Test_Description" Then Return "Description"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Requirement"
        If sOldElementName = "Test_Requirement" Then Return "Requirement"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Mode"
        If sOldElementName = "Test_Mode" Then Return "Mode"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "USINumber"
        If sOldElementName = "Test_USI_NR" Then Return "USINumber"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ModuleNumber"
        If sOldElementName = "Test_Modul_NR" Then Return "ModuleNumber"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "InterlockBit"
        If sOldElementName = "Test_Interlockbit" Then Return "InterlockBit"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ExpectedValue"
        If sOldElementName = "Test_ExpMeasuredValue" Then Return "ExpectedValue"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "MeasuredValueUnit"
        If sOldElementName = "Test_MeasuredValueUnit" Then Return "MeasuredValueUnit"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Tolerance"
        If sOldElementName = "Test_Tolerance" Then Return "Tolerance"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Status"
        If sOldElementName = "Test_Status" Then Return "Status"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Result"
        If sOldElementName = "Test_Result" Then Return "Result"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "Comments"
        If sOldElementName = "Test_Comments" Then Return "Comments"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ExecutionDate"
        'XREP file                     XREP element "ExecutionDate" (only date of the test execution)
        If sOldElementName = "Test_Case_Date" Then Return "ExecutionDate"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ExecutionTime"
        'XREP file                     XREP element "ExecutionTime" (time of the test execution)
        If sOldElementName = "Test_Case_Time" Then Return "ExecutionTime"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "MeasuredValue"
        If sOldElementName = "Test_MeasuredValue" Then Return "MeasuredValue"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "PictureFileNameAndPath"
        If sOldElementName = "Test_PictureFileName" Then Return "PictureFileNameAndPath"

        'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "TestCases"
        If sOldElementName = "Test_Point_Header" Then Return "TestCases"

        'Element names like "Test_Nr_XYZ" are migrated to "TestCase_XYZ"
        If sOldElementName.Length >= 3 Then

            'If the current searched and found element begins with the string "Test_Nr_" then ...
            If (sOldElementName.Substring(0, sOldElementName.Length - 3) = "Test_Nr_") Then

                '...that element must be migrated to a string that looks like "TestCase_XYZ", regardless of the file version.
                'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "TestCase_XYZ" as one block
                'XTST file                     XTST element "TestCase_XYZ"     (TestCase as a block within XTST)
                Return "TestCase_" & mod_Functions_StringRight(sOldElementName, 3)

            Else

                ' This is reached by names of three or more characters that are not exactly
                ' "Test_Nr_" plus three characters. For example, "Test_Nr_1234" stays as it is,
                ' and so do names that are already current, such as "TestCase_007" or "Procedure".
                Return sOldElementName

            End If

        Else
            'The element name is too short to be migrated.
            Return sOldElementName

        End If

    End Function

    ''' <summary>
    ''' Stores the value of one element, whose name has already been migrated, and returns True if
    ''' the name was handled. Header fields go into the module-wide clsAcceptanceTest; per-case
    ''' fields go into TestCase, which must not be Nothing when such a name arrives. An unhandled
    ''' name returns False and leaves the reader where it was.
    ''' </summary>
    Friend Function mod_XMLHandling_LoadElementIntoClsAcceptanceTestIfNecessary(_sElementName As String, _XmlReader As XmlReader, sFileExtension As String, ByRef TestCase As clsTestCase) As Boolean

        'Initialize the return value.
        Dim bReturnValue As Boolean = True

        'Holds the current xml reader
        With _XmlReader

            ' These header elements are written into the shared clsAcceptanceTest, not into
            ' TestCase, so they apply to the whole acceptance test.
            If (_sElementName = "Procedure") Then
                clsAcceptanceTest.sProcedure = .ReadElementString()

            'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "DateTime" (Original: "%date% - %time%")
            ElseIf (_sElementName = "DateTime") Then
                clsAcceptanceTest.sDateTime = .ReadElementString

            ElseIf (_sElementName = "PSPCode") Then
                clsAcceptanceTest.sPSPCode = .ReadElementString()

            ElseIf (_sElementName = "CID") Then
                clsAcceptanceTest.sCID = .ReadElementString()

            ElseIf (_sElementName = "Company") Then
                clsAcceptanceTest.XTIDFileData.sCompany = .ReadElementString()

            ElseIf (_sElementName = "Location") Then
                clsAcceptanceTest.XTIDFileData.sLocation = .ReadElementString()

            ElseIf (_sElementName = "Street") Then
                clsAcceptanceTest.XTIDFileData.sStreet = .ReadElementString()

            ElseIf (_sElementName = "ZIPCode") Then
                clsAcceptanceTest.XTIDFileData.sZIPCode = .ReadElementString()

            ElseIf (_sElementName = "City") Then
                clsAcceptanceTest.XTIDFileData.sCity = .ReadElementString()

            'XTID File ext. ".xtid" element name "CustomerRepresentatives"
            ElseIf (_sElementName = "CustomerRepresentatives") Then
                clsAcceptanceTest.sCustomerRepresentatives = .ReadElementString

            'XTID File ext. ".xtid" element name "ManufacturerRepresentatives"
            ElseIf (_sElementName = "ManufacturerRepresentatives") Then
                clsAcceptanceTest.sManufacturerRepresentatives = .ReadElementString

            ElseIf (_sElementName = "Instruments") Then
                clsAcceptanceTest.XTIDFileData.sInstruments = .ReadElementString

            ElseIf (_sElementName = "LoadName") Then
                clsAcceptanceTest.sLoadName = .ReadElementString()

            ElseIf (_sElementName = "LoadInductance") Then
                clsAcceptanceTest.sLoadInductance = .ReadElementString()

            ElseIf (_sElementName = "LoadResistor") Then
                clsAcceptanceTest.sLoadResistance = .ReadElementString()

            ElseIf (_sElementName = "ModuleUnderTest") Then
                clsAcceptanceTest.sModuleUnderTest = .ReadElementString()

            ElseIf (_sElementName = "ModuleSerialNumber") Then
                clsAcceptanceTest.sModuleSerialNumber = .ReadElementString()

            ElseIf (_sElementName = "FGNumber") Then
                clsAcceptanceTest.XTIDFileData.sFGNumber = .ReadElementString()

            ElseIf (_sElementName = "ResponsiblePerson") Then
                clsAcceptanceTest.XTIDFileData.sResponsiblePerson = .ReadElementString()

            ElseIf (_sElementName = "TestCasesFile") Then
                clsAcceptanceTest.sTestCasesFile = .ReadElementString()

            'If it the name identifier is something with TestCase_123 then cut the last three digits 
            'and the will be the variable with the number of the test case
            ElseIf _sElementName.StartsWith("TestCase_") Then
                ' The element is not read here, so the reader stays on the start tag and the
                ' caller goes on into the block's child elements. The number is taken from the
                ' last three characters, so "TestCase_042" gives 42; non-digit endings such as
                ' "TestCase_ABC" make Convert.ToInt32 throw.
                iAcceptanceTestCaseNumber = Convert.ToInt32(mod_Functions_StringRight(_sElementName, 3))

            ElseIf (_sElementName = "Group") Then
                TestCase.TestCaseDetails.sGroup = .ReadElementString()

            ElseIf (_sElementName = "Title") Then
                TestCase.TestCaseDetails.sTitle = .ReadElementString()

            ElseIf (_sElementName = "Description") Then
                TestCase.TestCaseDetails.sDescription = .ReadElementString()

            ElseIf (_sElementName = "Requirement") Then
                TestCase.TestCaseDetails.sRequirement = .ReadElementString()

            ElseIf (_sElementName = "Mode") Then
                Dim sModeTempString As String = .ReadElementString()
                TestCase.TestCaseDetails.sMode = sModeTempString
                ' "LoadPicture" adds bit 32 and keeps the other bits. A later Status element of
                ' "NOT Tested" or a number removes it again.
                If sModeTempString.Contains("LoadPicture") Then TestCase.iStatus = TestCase.iStatus Or 32

            ElseIf (_sElementName = "USINumber") Then
                TestCase.TestCaseDetails.sUSINr = .ReadElementString

            'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ModuleNumber"
            'XTST file                     XTST element "ModuleNumber"
            'XREP file                     XREP element "ModuleNumber" (the module connected to USI)
            ElseIf (_sElementName = "ModuleNumber") Then

                'Here set for first tests the value found to the string
                Dim sRvSLXMODULNR As String = .ReadElementString()

                ' Only text that Integer.TryParse accepts is kept, and it is kept as written: " 3"
                ' stays " 3", and "-2" is accepted. Text such as "" or "abc" becomes "1".
                Dim iCurrentModuleNumber As Integer

                'After that try to connvert it
                If Integer.TryParse(sRvSLXMODULNR, iCurrentModuleNumber) Then

                    TestCase.TestCaseDetails.sModuleNr = sRvSLXMODULNR

                Else
                    'if the conversion did not work then set it to module Nr. 1
                    TestCase.TestCaseDetails.sModuleNr = "1"

                End If

            ElseIf (_sElementName = "InterlockBit") Then
                TestCase.TestCaseDetails.sInterlockbit = .ReadElementString()

            ElseIf (_sElementName = "ExpectedValue") Then
                TestCase.TestCaseDetails.sExpectedValue = .ReadElementString

            ElseIf (_sElementName = "MeasuredValueUnit") Then
                TestCase.TestCaseDetails.sMeasuredValueUnit = .ReadElementString()

            ElseIf (_sElementName = "Tolerance") Then
                TestCase.TestCaseDetails.sTolerance = .ReadElementString()

            ElseIf (_sElementName = "Status") Then

                Dim sStatus As String = .ReadElementString()

                ' "NOT Tested" is checked first, so text containing both phrases resets the status
                ' instead of adding bit 1.
                If sStatus.Contains("NOT Tested") Then
                    ' "NOT Tested" sets iStatus to 0 and drops any bits already set by an earlier
                    ' Mode or Result element. So the element order in the file matters: a Status
                    ' element after Result loses the Result bits unless its text is "Test passed",
                    ' which only adds bit 1.
                    TestCase.iStatus = 0
                ElseIf sStatus.Contains("Test passed") Then
                    TestCase.iStatus = TestCase.iStatus Or 1
                Else
                    ' Any other status text must be a whole number, which replaces every bit set
                    ' so far. Text such as "" or "Done" makes Convert.ToInt32 throw a
                    ' FormatException, and nothing in this function catches it.
                    TestCase.iStatus = Convert.ToInt32(sStatus)
                End If

            ElseIf (_sElementName = "Result") Then
                Dim sResult As String = .ReadElementString()

                If sResult.Contains("Test passed.") Then
                    TestCase.iStatus = TestCase.iStatus Or 2
                End If

                If (sResult.Contains("Picture saved.")) Then
                    ' Any Result text containing "Picture saved." adds the bits 64, 1 and 2
                    ' together. Each check below is a separate If, so one text can set several
                    ' bits. For example, "Test passed. Picture saved." on an iStatus of 0 gives 2
                    ' Or 67 = 67. "Test NOT passed." does not contain "Test passed.", so it sets
                    ' only 16.
                    TestCase.iStatus = TestCase.iStatus Or 64 Or 1 Or 2
                End If

                If sResult.Contains("Test NOT passed.") Then
                    TestCase.iStatus = TestCase.iStatus Or 16
                End If

                If sResult.Contains("Skipped test") Then
                    TestCase.iStatus = TestCase.iStatus Or 8
                End If

            ElseIf (_sElementName = "Comments") Then
                TestCase.TestCaseDetails.sComments = .ReadElementString()

            'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ExecutionDate"
            'XREP file                     XREP element "ExecutionDate" (only date of the test execution)
            'XTST file                     XTST element "ExecutionDate" (only date of the test execution)
            ElseIf (_sElementName = "ExecutionDate") Then
                TestCase.sExecutionDate = .ReadElementString()

            'XTID File ext. ".xlog"        XTID File ext. ".xtid" XTID element name "ExecutionTime"
            'XREP file                     XREP element "ExecutionTime" (only time of the test execution)
            'XTST file                     XTST element "ExecutionTime" (only time of the test execution)
            ElseIf (_sElementName = "ExecutionTime") Then
                TestCase.sExecutionTime = .ReadElementString

            ElseIf (_sElementName = "MeasuredValue") Then
                TestCase.TestCaseDetails.sMeasuredValue = .ReadElementString()

            ElseIf (_sElementName = "PictureFileNameAndPath") Then
                TestCase.TestCaseDetails.sPictureFileNameAndPath = .ReadElementString()

            Else
                'The element is not handled here.
                bReturnValue = False

            End If

        End With

        ' The return value is False only for names that none of the branches handle.
        Return bReturnValue

    End Function

#End Region


End Module
End Namespace
