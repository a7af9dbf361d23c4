' Saves the program's state in two XML formats: a test report, and a configuration file. The
' report holds acceptance-test metadata, every test case and the power supply module
' configuration; the configuration file holds only the module configuration. Both save routines
' disable the UI through mod_Functions_Form_EnableTrue_DisableFalse, back up the target through
' mod_XMLHandling_BackupFile and stop if that fails. They then stream elements through the shared
' XmlTextWriter, handing it to mod_XMLHandling_ParseAndWriteModuleConfigurationIntoXMLFile for
' each rack position whose form is open. The report is written as plain XML to a temporary file
' and then encrypted to its target, while the configuration file is written directly. Each save
' ends by storing the saved path in ProjectWideVariables.
Imports System.Xml
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Imports ACU_Controls

Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Module mod_XMLFileHandling

    '***** Objects


#Region "File Handling Write"

    ''' <summary>
    ''' Writes the report with this order of steps: back up the target, write the full XML to a
    ''' temporary file, close it, encrypt the temporary file into the target path, and then delete
    ''' the temporary file.
    ''' </summary>
    Friend Sub mod_XMLHandling_SaveXREPFile(ByVal sXREPFile_PathAndName As String)
        'This subroutine saves the customer report (test report) file (*XREP).

        Dim oUnicodeEncoding As New UnicodeEncoding
        Dim oXmlWriterSettings As XmlWriterSettings
        Dim tempfile As String = ""

        ' This disable is unconditional, while every re-enable in this routine is skipped when bit
        ' 64 of iStatusFlags_ReadingMDS is set.
        mod_Functions_Form_EnableTrue_DisableFalse(False)

        oXmlWriterSettings = New XmlWriterSettings()
        oXmlWriterSettings.Indent = True

        Dim p As String = IO.Path.GetFileName(sXREPFile_PathAndName)
        tempfile = Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\PowerConfigAdvanced\" & p

        'Save a current backup file
        If mod_XMLHandling_BackupFile(sXREPFile_PathAndName) = False Then
            ' The backup must succeed before anything is written; on failure the routine returns
            ' without creating the temporary file or touching the target, re-enabling the UI
            ' unless bit 64 is set.
            If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = 0 Then
                mod_Functions_Form_EnableTrue_DisableFalse(True)
            End If
            Return
        End If

        ' The writer is assigned to the shared XmlTextWriter variable rather than a local, because
        ' the same instance is passed on to the module configuration writer further down.
        XmlTextWriter = New XmlTextWriter(tempfile, oUnicodeEncoding)

        With XmlTextWriter
            'Formatting = Formatting.Indented - is required for line breaks after each input.
            .Formatting = Formatting.Indented
            ' Each nesting level is indented by four characters, which affects only layout and not
            ' how the file is read back.
            .Indentation = 4

            .WriteStartDocument()
            .WriteStartElement("PowerConfigAdvanced_ReportFile_XREP")

            .WriteComment(">>> This file contains the already performed test cases of an acceptance test")
            .WriteComment(">>> and further the complete associated power supply configuration.")

            'File date/time 
            .WriteElementString("FileDate", XmlConvert.ToString(Date.Now, "dd.MM.yyyy"))
            ' Date and time come from two separate reads of Date.Now, formatted as
            ' day.month.four-digit-year and 24-hour hours:minutes:seconds.
            .WriteElementString("FileTime", XmlConvert.ToString(Date.Now, "HH:mm:ss"))
            .WriteElementString("PCA_Version", "7.9.8 / 04.09.2026")

            ' Each group element is always written, even if every child is skipped; a child
            ' element appears only when its string is non-empty, so a reader must accept both
            ' empty groups and missing children.
            .WriteStartElement("TypeOfProcedure")
            If clsAcceptanceTest.sProcedure <> String.Empty Then
                .WriteElementString("Procedure", clsAcceptanceTest.sProcedure)
            End If
            .WriteEndElement()

            .WriteStartElement("PSU")
            If clsAcceptanceTest.sPSPCode <> String.Empty Then
                .WriteElementString("PSPCode", clsAcceptanceTest.sPSPCode)
            End If

            If clsAcceptanceTest.sCID <> String.Empty Then
                .WriteElementString("CID", clsAcceptanceTest.sCID)
            End If
            .WriteEndElement()

            .WriteStartElement("Module")
            If clsAcceptanceTest.sModuleUnderTest <> String.Empty Then
                .WriteElementString("ModuleUnderTest", clsAcceptanceTest.sModuleUnderTest)
            End If

            If clsAcceptanceTest.sModuleSerialNumber <> String.Empty Then
                .WriteElementString("ModuleSerialNumber", clsAcceptanceTest.sModuleSerialNumber)
            End If

            ' The module, site, people and instruments values partly come from XTIDFileData rather
            ' than directly from clsAcceptanceTest, so both must be filled before saving.
            If clsAcceptanceTest.XTIDFileData.sFGNumber <> String.Empty Then
                .WriteElementString("FGNumber", clsAcceptanceTest.XTIDFileData.sFGNumber)
            End If
            .WriteEndElement()

            .WriteStartElement("Site")
            If clsAcceptanceTest.XTIDFileData.sCompany <> String.Empty Then
                .WriteElementString("Company", clsAcceptanceTest.XTIDFileData.sCompany)
            End If

            If clsAcceptanceTest.XTIDFileData.sLocation <> String.Empty Then
                .WriteElementString("Location", clsAcceptanceTest.XTIDFileData.sLocation)
            End If

            If clsAcceptanceTest.XTIDFileData.sStreet <> String.Empty Then
                .WriteElementString("Street", clsAcceptanceTest.XTIDFileData.sStreet)
            End If

            If clsAcceptanceTest.XTIDFileData.sZIPCode <> String.Empty Then
                .WriteElementString("ZIPCode", clsAcceptanceTest.XTIDFileData.sZIPCode)
            End If

            If clsAcceptanceTest.XTIDFileData.sCity <> String.Empty Then
                .WriteElementString("City", clsAcceptanceTest.XTIDFileData.sCity)
            End If
            .WriteEndElement()

            .WriteStartElement("People")
            If clsAcceptanceTest.sCustomerRepresentatives <> String.Empty Then
                .WriteElementString("CustomerRepresentatives", clsAcceptanceTest.sCustomerRepresentatives)
            End If

            If clsAcceptanceTest.sManufacturerRepresentatives <> String.Empty Then
                .WriteElementString("ManufacturerRepresentatives", clsAcceptanceTest.sManufacturerRepresentatives)
            End If

            If clsAcceptanceTest.XTIDFileData.sResponsiblePerson <> String.Empty Then
                .WriteElementString("ResponsiblePerson", clsAcceptanceTest.XTIDFileData.sResponsiblePerson)
            End If
            .WriteEndElement()

            .WriteStartElement("InstrumentsList")

            'Measuring instruments from the XTID file
            If clsAcceptanceTest.XTIDFileData.sInstruments <> String.Empty Then
                .WriteElementString("Instruments", clsAcceptanceTest.XTIDFileData.sInstruments)
            End If

            .WriteEndElement()

            .WriteStartElement("Load")

            If clsAcceptanceTest.sLoadName <> String.Empty Then
                .WriteElementString("LoadName", clsAcceptanceTest.sLoadName)
            End If

            If clsAcceptanceTest.sLoadInductance <> String.Empty Then
                .WriteElementString("LoadInductance", clsAcceptanceTest.sLoadInductance)
            End If

            If clsAcceptanceTest.sLoadResistance <> String.Empty Then
                ' The element is named LoadResistor although the source field is sLoadResistance;
                ' any reader must look for LoadResistor.
                .WriteElementString("LoadResistor", clsAcceptanceTest.sLoadResistance)
            End If

            .WriteEndElement()

            .WriteStartElement("FilesAndDirectories")

            If clsAcceptanceTest.sTestCasesFile <> String.Empty Then
                .WriteElementString("TestCasesFile", clsAcceptanceTest.sTestCasesFile)
            End If

            .WriteEndElement()

            .WriteStartElement("TestCases")

            ' One element per test case, in list order, named from the zero-based index padded to
            ' three digits: index 0 gives TestCase_000 and index 42 gives TestCase_042, while
            ' index 1000 would give TestCase_1000.
            For i = 0 To clsAcceptanceTest.lstTestCases.Count - 1
                .WriteStartElement("TestCase_" & i.ToString("000"))

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sGroup <> String.Empty Then
                    .WriteElementString("Group", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sGroup)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sTitle <> String.Empty Then
                    .WriteElementString("Title", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sTitle)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sDescription <> String.Empty Then
                    .WriteElementString("Description", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sDescription)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sRequirement <> String.Empty Then
                    .WriteElementString("Requirement", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sRequirement)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sMode <> String.Empty Then
                    .WriteElementString("Mode", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sMode)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sUSINr <> String.Empty Then
                    .WriteElementString("USINumber", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sUSINr)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sModuleNr <> String.Empty Then
                    .WriteElementString("ModuleNumber", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sModuleNr)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sInterlockbit <> String.Empty Then
                    .WriteElementString("InterlockBit", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sInterlockbit)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sExpectedValue <> String.Empty Then
                    .WriteElementString("ExpectedValue", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sExpectedValue)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sMeasuredValue <> String.Empty Then
                    .WriteElementString("MeasuredValue", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sMeasuredValue)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sMeasuredValueUnit <> String.Empty Then
                    .WriteElementString("MeasuredValueUnit", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sMeasuredValueUnit)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sTolerance <> String.Empty Then
                    .WriteElementString("Tolerance", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sTolerance)
                End If

                'Meaning of the status values
                Dim sEnum As String = String.Empty
                ' Builds a legend for the Status element from every TestCaseStates member.
                ' Concatenating an enum with & yields its numeric value, so a member with value 2
                ' contributes "2=" followed by its name and ", ".
                Dim values As Array = [Enum].GetValues(GetType(TestCaseStates))
                For Each statusObject As Object In values
                    Dim statusvalue As TestCaseStates = CType([Enum].ToObject(GetType(TestCaseStates), statusObject), TestCaseStates)
                    sEnum &= statusvalue & "=" & statusvalue.ToString() & ", "
                Next
                ' Removes the trailing ", " left by the loop. This relies on
                ' TestCaseStates having at least one member, since Substring would
                ' throw on an empty string.
                sEnum = sEnum.Substring(0, sEnum.Length - 2)

                ' The legend is rebuilt and written as an XML comment before every Status element,
                ' so each test case carries its own copy.
                .WriteComment("Meaning of the following status: " & sEnum)
                ' Status is always written, unlike the optional fields around it, using the
                ' ToString of iStatus so it can be matched against the legend above.
                .WriteElementString("Status", clsAcceptanceTest.lstTestCases.Item(i).iStatus.ToString)

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sComments <> String.Empty Then
                    .WriteElementString("Comments", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sComments)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).sExecutionDate <> String.Empty Then
                    .WriteElementString("ExecutionDate", clsAcceptanceTest.lstTestCases.Item(i).sExecutionDate)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).sExecutionTime <> String.Empty Then
                    .WriteElementString("ExecutionTime", clsAcceptanceTest.lstTestCases.Item(i).sExecutionTime)
                End If

                If clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sPictureFileNameAndPath <> String.Empty Then
                    .WriteElementString("PictureFileNameAndPath", clsAcceptanceTest.lstTestCases.Item(i).TestCaseDetails.sPictureFileNameAndPath)
                End If

                ' Closes the TestCase_nnn element opened at the top of the loop; every start in
                ' the loop needs this matching end for the XML to stay balanced.
                .WriteEndElement() 'TestCase
            Next

            .WriteEndElement() 'TestCases

            'Configuration XML file
            .WriteComment("ConfigurationFileInfo")
            .WriteComment("PowerConverterConfiguration")
            .WriteStartElement("Defined_Module_List")

            ' Scans every rack position, 12 racks times 9 sub positions giving 108 checks, and
            ' writes configuration only for positions whose form is currently open.
            For modulRackIndex = 0 To 11
                'field modulSubRackIndex = rack sub number
                For modulSubRackIndex = 0 To 8
                    Dim b As Boolean = mod_Functions_FormIsOpened(modulRackIndex, modulSubRackIndex)
                    If b Then
                        ' The callee writes into the same open writer, so its output lands inside
                        ' Defined_Module_List and must leave the element nesting balanced.
                        Call mod_XMLHandling_ParseAndWriteModuleConfigurationIntoXMLFile(XmlTextWriter, modulRackIndex, modulSubRackIndex)
                    End If
                Next
            Next

            .WriteEndElement() ' Defined_Module_List

            .WriteEndElement() ' PowerConfigAdvanced_ReportFile_XREP
            ' Closing flushes and releases the temporary file so that EncryptFile can read it in
            ' full.
            .Close()
        End With

        'save file, encrypted
        If mod_EncryptOrDecrypt.EncryptFile(tempfile, sXREPFile_PathAndName, "<encryption-password>") > 0 Then
            ' The temporary plain file is deleted only when EncryptFile returns a value above
            ' zero; for any other result it stays in the application data folder.
            System.IO.File.Delete(tempfile)
        End If

        If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = 0 Then
            mod_Functions_Form_EnableTrue_DisableFalse(True)
        End If

        ' The target path is stored as the current report path even when the encryption result was
        ' not above zero.
        ProjectWideVariables.sXREPFile_PathAndName = sXREPFile_PathAndName

    End Sub

    ''' <summary>
    ''' Writes the configuration directly to its target without encryption or a temporary file; an
    ''' .xpc3 name is redirected to .xpc7 before anything else happens.
    ''' </summary>
    Friend Sub mod_XMLHandling_SaveXPC7File(ByVal sXPC7File_PathAndName As String)
        'This subroutine saves the configuration file (*XPC7).

        Dim oUnicodeEncoding As New UnicodeEncoding
        Dim oXmlWriterSettings As XmlWriterSettings

        ' Unlike the report save, disabling here is also skipped when bit 64 of
        ' iStatusFlags_ReadingMDS is set.
        If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = 0 Then
            mod_Functions_Form_EnableTrue_DisableFalse(False)
        End If

        oXmlWriterSettings = New XmlWriterSettings()
        oXmlWriterSettings.Indent = True

        If sXPC7File_PathAndName.ToLower.Contains(".xpc3") Then
            sXPC7File_PathAndName = Regex.Replace(sXPC7File_PathAndName, "\.xpc3$", ".xpc7", RegexOptions.IgnoreCase)
        End If

        ' A backup is made only when the path contains ".xpc7"; for any other name the file is
        ' written without a backup and without the early return.
        If sXPC7File_PathAndName.ToLower.Contains(".xpc7") Then
            'Save a working backup file
            If mod_XMLHandling_BackupFile(sXPC7File_PathAndName) = False Then
                If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) = 0 Then
                    mod_Functions_Form_EnableTrue_DisableFalse(True)
                End If
                Return
            End If
        End If

        ' Writing goes straight to the target path and replaces any existing content there, which
        ' is why the backup step comes first.
        XmlTextWriter = New XmlTextWriter(sXPC7File_PathAndName, oUnicodeEncoding)

        With XmlTextWriter
            'Formatting = Formatting.Indented - is required for line breaks after each input.
            .Formatting = Formatting.Indented
            .Indentation = 4

            .WriteStartDocument()
            .WriteStartElement("PowerConfigAdvanced_ConfigurationFile_XPC7")

            .WriteComment(">>> This file contains a power supply configuration.")

            'File date/time 
            .WriteElementString("FileDate", XmlConvert.ToString(Date.Now, "dd.MM.yyyy"))
            .WriteElementString("FileTime", XmlConvert.ToString(Date.Now, "HH:mm:ss"))
            .WriteElementString("PCA_Version", "7.9.8 / 04.09.2026")

            'Write configuration data to XML file
            .WriteComment("ConfigurationFileInfo")
            .WriteComment("PowerConverterConfiguration")
            .WriteStartElement("Defined_Module_List")

            ' Uses the same 12 by 9 rack scan and the same per-module writer as the report, so the
            ' Defined_Module_List section has the same structure in both file types.
            For modulRackIndex = 0 To 11
                'field modulSubRackIndex = rack sub number
                For modulSubRackIndex = 0 To 8
                    If mod_Functions_FormIsOpened(modulRackIndex, modulSubRackIndex) Then
                        Call mod_XMLHandling_ParseAndWriteModuleConfigurationIntoXMLFile(XmlTextWriter, modulRackIndex, modulSubRackIndex)
                    End If
                Next
            Next

            .WriteEndElement() ' Defined_Module_List

            .WriteEndElement() ' PowerConfigAdvanced_ConfigurationFile_XPC7
            ' Closing releases the target file before the title is updated and the success message
            ' is shown.
            .Close()
        End With

        'Remove the text " *" from the form title
        mod_Functions_RemoveAsteriskInFormTitelText()

        ' This re-enable does not check bit 64, in contrast to the early return path above.
        mod_Functions_Form_EnableTrue_DisableFalse(True)
        ShowMsg("The configuartion file has been saved successfully.", "", Nothing, Nothing, Nothing, "Save Configuration File", "Microsoft Sans Serif", 8)

        ' Stores the possibly renamed path, so saving to an .xpc3 name records the .xpc7 path that
        ' was actually written.
        ProjectWideVariables.sXPC7File_PathAndName = sXPC7File_PathAndName

        'Actual module data file name
        mod_XMLFileHandling_SetOnlyTheFolderNameThatContainsEverythingThatBelongsToTheCurrentPowerSupplyUnit(sXPC7File_PathAndName)
    End Sub

#End Region

    ''' <summary>
    ''' Moves the first control whose Name matches to index 0 and shifts the others back, so [A, B,
    ''' C] with "C" becomes [C, A, B]. FindIndex returns -1 when there is no match and 0 when the
    ''' control is already first, and both leave the order unchanged. The list passed in is changed
    ''' in place, and that same list is returned.
    ''' </summary>
    Private Function mod_XMLHandling_PutControlAtBeginningOfTheList(ByVal lst As List(Of Control), ByVal sCtrlName As String) As List(Of Control)
        Dim index As Integer = lst.FindIndex(Function(p) p.Name = sCtrlName)
        If index > 0 Then
            Dim item As Control = lst(index)
            lst.RemoveAt(index)
            lst.Insert(0, item)
        End If
        Return lst
    End Function

End Module
End Namespace
