' Reads a power-supply report file (XREP) and collects the values that the PDF report needs. If
' the file lacks both report markers, it is treated as encrypted and decrypted into a temporary
' copy. The XML is then read in one forward pass that fills the caller's structure field by field.
' In the same pass, per-module release and serial values go into parallel lists, which are joined
' by index into composite strings. The temporary copy is deleted on both the success path and the
' exception path. Three event delegates are also declared here; all share the standard
' sender/EventArgs signature.
Option Explicit On
Option Strict On
Imports ACU_Controls

Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Xml
Imports ShowMessage
Namespace Power_Config_Advanced
Partial Module mod_XMLFileHandling

#Region "Handling Events"

    '*************************************************************************************************
    '* Handling Events - frmSetup 
    '*************************************************************************************************
    'Custom Event Handlers For Form SetUp()

    Friend Delegate Sub evthdl_mod_XMLFileHandling_frm_Setup_CompareExpectedUSIModuleConnection_ClickEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' The signature matches System.EventHandler, so a handler written for a standard event can be
    ''' bound to this delegate.
    ''' </summary>
    Friend Delegate Sub evt_modXMLFileHandling_To_frmSetup_UpdateUSIConnectionTabHandlerEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    '*************************************************************************************************
    '* Handling Events - frmMain 
    '*************************************************************************************************
    'Custom Event Handlers For form Main
    Friend Delegate Sub evt_modXMLFileHandling_To_frmMain_CloseAndRemoveAllOpenedModuleFormsEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

#Region "PDF-Report Related functions"

    ''' <summary>
    ''' Returns False only when decryption yields no bytes or the XML pass throws. A missing file or
    ''' mismatched list counts still return True, and the module list is then empty. Structure
    ''' fields whose elements are absent keep whatever values the caller passed in.
    ''' </summary>
    Friend Function mod_XMLHandling_GetAdditonalInfoFromXREPFileForPDFReport(ByVal sXREPPathAndFileName As String, ByRef lstOfModulesInTheXREPFile As List(Of String), ByRef strctAdditonalInfoFromXREPFileForPDFReport As mod_PDFGenerator.strct_AdditonalFromXREPFileAboutThePSU) As Boolean

        Dim xmlReader_local As XmlReader
        Dim sCurrentXMLElementName As String = ""

        Dim lstOfCalculcatedCompleteDrawingNumbers As New List(Of String)
        Dim lstOfAllFoundModules As New List(Of String)
        Dim lstOfAllFoundModulesMajorReleaseNumbers As New List(Of String)
        Dim lstOfAllFoundModulesMinorReleaseNumbers As New List(Of String)
        Dim lstOfAllFoundModulesSerialNumbers As New List(Of String)
        ' Set by the second line scan. When True, iFWMajorRelease and iFWMinorRelease are ignored
        ' and only the _MDS variants are counted.
        Dim bXREPFromPCAPPortalExportOrNot As Boolean = False
        ' Starts True, meaning "assume encrypted". The first line scan clears it when either
        ' plain-text marker appears.
        Dim bXREPFromApplicationOrNot As Boolean = True
        Dim bFileIsDecrypted As Boolean = False
        ' Path the XmlReader opens: either the original file or the decrypted temporary copy.
        Dim sDecryptedFilePathAndName As String = String.Empty
        ' Non-empty only when a temporary decrypted copy was created. The delete calls test this
        ' variable, so the original input file is never deleted.
        Dim sPartOfDecryptedFile As String = String.Empty
        ' True after ReadElementContentAsString or ReadElementContentAsInt has already moved the
        ' reader past the element. The next loop pass then skips .Read(), so the node the reader
        ' now sits on is not skipped.
        Dim bElementContentRead As Boolean = False

        If System.IO.File.Exists(sXREPPathAndFileName) Then
            For Each sLineReadXREP As String In System.IO.File.ReadAllLines(sXREPPathAndFileName)
                ' Scans line by line as plain text. For an encrypted file neither marker should
                ' appear, so the flag stays True.
                If sLineReadXREP.Contains("PowerConfigAdvanced_ReportFile_XREP") Or sLineReadXREP.Contains("Power_Config_Advanced_Configuration_Report_File") Then
                    bXREPFromApplicationOrNot = False
                    'It's a decrypted File!
                    Exit For
                End If
            Next

            If bXREPFromApplicationOrNot Then
                'it's an encrypted File
                'try to decrypt
                Dim sTempPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)
                ' The decrypted copy goes under LocalApplicationData\PowerConfigAdvanced\ with the
                ' same file name as the input.
                sTempPath &= "\PowerConfigAdvanced\"
                sPartOfDecryptedFile = sTempPath & System.IO.Path.GetFileName(sXREPPathAndFileName)
                ' The returned size is the success test. Any value of 0 or less aborts the
                ' function with False before the reader is created.
                Dim iSizeOfDecryptedFile As Long = DecryptFile(sXREPPathAndFileName, sPartOfDecryptedFile, "YOUR_DECRYPTION_PASSWORD")

                If iSizeOfDecryptedFile > 0 Then
                    'it was possible to decrypt the file
                    sDecryptedFilePathAndName = sPartOfDecryptedFile
                Else
                    Return False
                End If
            Else
                'It's a decrypted File!
                sDecryptedFilePathAndName = sXREPPathAndFileName
            End If

            ' Only the first marker identifies a portal export. A file carrying only the second
            ' marker is read as a plain application report.
            For Each sLineReadXREP As String In System.IO.File.ReadAllLines(sDecryptedFilePathAndName)
                If sLineReadXREP.Contains("PowerConfigAdvanced_ReportFile_XREP") Then
                    bXREPFromPCAPPortalExportOrNot = True
                    Exit For

                End If
            Next

            ' The reader is created outside the Try. An exception while opening it therefore does
            ' not reach the Catch cleanup and is not handled here.
            xmlReader_local = XmlReader.Create(sDecryptedFilePathAndName)
            Try
                With xmlReader_local
                    Do While Not .EOF

                        ' .Read() is skipped when the previous pass already advanced the reader
                        ' through a content read.
                        If Not bElementContentRead Then
                            .Read()
                        End If
                        bElementContentRead = False
                        ' The element name goes through
                        ' mod_XMLHandling_MigrateControlAndOrElementNames first. Every comparison
                        ' below is against that function's result, not the raw name in the file.
                        sCurrentXMLElementName = mod_XMLHandling_MigrateControlAndOrElementNames(.Name, 0)
                        Select Case .NodeType

                            Case XmlNodeType.Element

                                ' Set before the branch test because most branches consume the
                                ' element content. The branches that do not read content reset it
                                ' to False.
                                bElementContentRead = True
                                ' Each element whose name contains ModuleType_ adds one module
                                ' entry. Its name is kept as the module label, and its content is
                                ' not read.
                                If sCurrentXMLElementName.Contains("ModuleType_") Then
                                    lstOfAllFoundModules.Add(sCurrentXMLElementName)
                                    bElementContentRead = False
                                ElseIf sCurrentXMLElementName = "wFWMajorRelease_MDS" Or (sCurrentXMLElementName = "iFWMajorRelease" And Not bXREPFromPCAPPortalExportOrNot) Then
                                    lstOfAllFoundModulesMajorReleaseNumbers.Add(.ReadElementContentAsString)

                                ElseIf sCurrentXMLElementName = "wFWMinorRelease_MDS" Or (sCurrentXMLElementName = "iFWMinorRelease" And Not bXREPFromPCAPPortalExportOrNot) Then
                                    lstOfAllFoundModulesMinorReleaseNumbers.Add(.ReadElementContentAsString)

                                ElseIf sCurrentXMLElementName = "lSerial_MDS" Then
                                    ' Serial values are only collected. They are used when
                                    ' building the composite strings after the read loop.
                                    Dim sSerial As String = .ReadElementContentAsString
                                    lstOfAllFoundModulesSerialNumbers.Add(sSerial)

                                ElseIf sCurrentXMLElementName = "tbo_PSUName" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sName = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_PSUManufacturerNumber" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sManufacturerNumber = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_PSUDrawingNumber" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sDrawingNumber = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_PSUSerialNumber" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sSerialNumber = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_PSU_AID" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sAID = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_DCCT10Volts" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sDCCT10Volts = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_IminPositive" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sIminPositive = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_InominalPositive" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sInomPositive = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_ImaxPositive" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sImaxPositive = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_InominalNegative" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sInomNegative = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_IminNegative" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sIminNegative = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_ImaxNegative" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sImaxNegative = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_AccuracyBase" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sAccuracyBase = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_AccuracyExponent" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sAccuracyExponent = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "cbo_AccuracyCalculation" Then
                                    ' Element content must parse as an integer, otherwise the read
                                    ' throws and the Catch path returns False. Whitespace around
                                    ' the number is trimmed, so content " 3 " is stored as "3".
                                    strctAdditonalInfoFromXREPFileForPDFReport.sAccuracyCalculation = .ReadElementContentAsInt.ToString
                                ElseIf sCurrentXMLElementName = "tbo_MaxRampUp" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sMaxRampUp = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_MaxRampDown" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sMaxRampDown = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_MaxFlattop" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sMaxFlattop = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_MaxRepetitionRate" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sMaxRepetitionRate = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_Ud10VValue" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sUd10VValue = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_UdOpenCircuit" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sUdOpenCircuit = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_H2OFlow" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sH2OFlow = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_Ip10VValue" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sIp10VValue = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_TransducerRatio" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sTransducerRatio = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_IPBurden" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sIPBurden = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "tbo_IEarthBurden" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sIEarthBurden = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "FileDate" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sFileDate = .ReadElementContentAsString
                                ElseIf sCurrentXMLElementName = "FileTime" Then
                                    strctAdditonalInfoFromXREPFileForPDFReport.sFileTime = .ReadElementContentAsString
                                Else
                                    ' Unhandled elements consume nothing, so the next pass must
                                    ' call .Read() to move on.
                                    bElementContentRead = False
                                End If
                        End Select
                    Loop

                    'Close the xml here to avoid 0x80004003() error and so further delete
                    .Close()
                    xmlReader_local = Nothing
                End With
            Catch eException As Exception
                ' On failure the reader is closed first so the temporary copy can be deleted.
                If xmlReader_local IsNot Nothing Then
                    xmlReader_local.Close()
                End If
                If sPartOfDecryptedFile <> String.Empty Then
                    System.IO.File.Delete(sPartOfDecryptedFile)
                End If
                ' The exception is shown as a critical message. The caller then receives False
                ' with the module list untouched.
                ShowMsg(eException, String.Empty, msgtyp_Critical)
                Return False
            End Try

        Else
            ' No exception path here. Execution continues, all lists are empty so the counts
            ' match, and True is returned with an empty module list.
            ShowMsg("The file (" & sXREPPathAndFileName & ") is not available.", msgtyp_Info, "File not found.")
        End If

        ' Only major-release and module counts are compared. The minor-release and serial lists
        ' are indexed with the same index and must hold at least as many entries.
        If lstOfAllFoundModulesMajorReleaseNumbers.Count <> lstOfAllFoundModules.Count Then
            ' On mismatch no composite strings are built, and the caller receives an empty list
            ' with a True result.
            ShowMsg("Debugging please in ""mod_XMLHandling_GetAdditonalInfoFromXREPFileForPDFReport""", msgtyp_Info, "Debug!.")
        Else
            ' Without serials the minor release is used whole. For example, major "3", minor
            ' "0102" and module "ModuleType_A" give "3.0102.xModuleType_ASerialNo".
            If lstOfAllFoundModulesSerialNumbers.Count = 0 Then
                For iIndexOfModules As Integer = 0 To lstOfAllFoundModulesMajorReleaseNumbers.Count - 1
                    lstOfCalculcatedCompleteDrawingNumbers.Add(lstOfAllFoundModulesMajorReleaseNumbers(iIndexOfModules) & "." & lstOfAllFoundModulesMinorReleaseNumbers(iIndexOfModules) & ".x" & lstOfAllFoundModules(iIndexOfModules) & "SerialNo")
                Next
            Else
                ' This loop runs after the Try block, so any exception here propagates to the
                ' caller.
                For iIndexOfModules As Integer = 0 To lstOfAllFoundModulesMajorReleaseNumbers.Count - 1
                    ' With serials the minor release is split into two 2-character parts and needs
                    ' at least four characters. For example, major "3", minor "0102", module
                    ' "ModuleType_A" and serial "123" give "3.01.02ModuleType_ASerialNo123".
                    lstOfCalculcatedCompleteDrawingNumbers.Add(lstOfAllFoundModulesMajorReleaseNumbers(iIndexOfModules) & "." & lstOfAllFoundModulesMinorReleaseNumbers(iIndexOfModules).Substring(0, 2) & "." & lstOfAllFoundModulesMinorReleaseNumbers(iIndexOfModules).Substring(2, 2) & lstOfAllFoundModules(iIndexOfModules) & "SerialNo" & lstOfAllFoundModulesSerialNumbers(iIndexOfModules))
                Next
            End If
        End If

        'Delete actually the decrypted file.
        If sPartOfDecryptedFile <> String.Empty Then
            ' Runs on every path that reached decryption, so the temporary copy does not outlive
            ' the call.
            System.IO.File.Delete(sPartOfDecryptedFile)
        End If

        'Transfer the list to the functionlist
        lstOfModulesInTheXREPFile = lstOfCalculcatedCompleteDrawingNumbers
        ' The ByRef list is replaced by the newly built list rather than appended to, so the
        ' caller's previous contents are discarded.
        Return True
    End Function

#End Region

End Module
End Namespace
