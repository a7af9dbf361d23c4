Imports System.IO

Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
''' <summary>
''' Editor for .xtid tester ID files (responsible person, site, FG number and the test instruments),
''' opened from frm_StartPowerConverterTest (Tools>Open .xtid editor). It reads and writes through
''' mod_XMLHandling_LoadXTIDFile and mod_XMLHandling_SaveXTIDFile. Instruments are kept as one
''' "\"-separated string, the same format frm_StartPowerConverterTest splits.
''' </summary>
Friend Class frm_XTIDEditor

#Region "Variables"
    ''' <summary>
    ''' The file in the editor; empty until one is loaded or saved.
    ''' </summary>
    Private sXTIDFile_PathAndName As String = String.Empty
#End Region

#Region "File"
    ''' <summary>
    ''' Me.Controls holds only direct children, so TextBoxes inside a panel or group box keep their
    ''' text.
    ''' </summary>
    Private Sub NewXTIDFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewXTIDFile.Click
        For Each tbo_X As Control In Me.Controls
            If TypeOf tbo_X Is TextBox Then tbo_X.Text = String.Empty
        Next
        lbo_Instruments.Items.Clear()
        ' An empty path makes the next Save go through Save As. The project-wide path is not
        ' reset, so the dialogs still open in the last file's folder.
        sXTIDFile_PathAndName = String.Empty
        Me.Text = "XTID File Editor"
    End Sub

    Private Sub LoadXTIDFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadXTIDFile.Click
        Dim LoadFile_OFD As New OpenFileDialog
        LoadFile_OFD.InitialDirectory = SetGetPathForXTIDFilesMaybeGenerateFolder()
        LoadFile_OFD.Filter = "XML XTIDFileData (*.xtid)|*.xtid|(*.XTID)|*.XTID|All files (*.*)|*.*"
        ' The "xtid" check below accepts any case, so "A.XTID" passes. A file whose extension
        ' lacks "xtid" is dropped without a message.
        LoadFile_OFD.FileName = ".xtid"
        If LoadFile_OFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            If Path.GetExtension(LoadFile_OFD.FileName).ToLower.Contains("xtid") Then
                LoadXTIDFile_Function(LoadFile_OFD.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the controls from the file. The loader fills the XTIDFileData of clsAcceptanceTest,
    ''' as frm_StartPowerConverterTest's load does.
    ''' </summary>
    Friend Function LoadXTIDFile_Function(ByVal sFilePathAndName As String) As Boolean
        ' On a failed load this returns False before any control or path changes, so the editor
        ' keeps its previous content.
        If Not mod_XMLHandling_LoadXTIDFile(sFilePathAndName, clsAcceptanceTest.XTIDFileData) Then Return False
        With clsAcceptanceTest.XTIDFileData
            tbo_ResponsiblePerson.Text = .sResponsiblePerson
            tbo_Company.Text = .sCompany
            tbo_Location.Text = .sLocation
            tbo_Street.Text = .sStreet
            tbo_ZIPCode.Text = .sZIPCode
            tbo_City.Text = .sCity
            tbo_FGNumber.Text = .sFGNumber
            ' The list is cleared first, so a file with no instruments leaves it empty. The empty
            ' check stops Split from adding one blank item. For example, "A 1\B 2" gives two
            ' items.
            lbo_Instruments.Items.Clear()
            If Not String.IsNullOrEmpty(.sInstruments) Then
                For Each sInstrument As String In .sInstruments.Split("\"c)
                    lbo_Instruments.Items.Add(sInstrument)
                Next
            End If
        End With
        sXTIDFile_PathAndName = sFilePathAndName
        ' The project-wide path sets the starting folder of later load and save dialogs, here and
        ' elsewhere.
        ProjectWideVariables.sXTIDFile_PathAndName = sFilePathAndName
        Me.Text = Path.GetFileName(sFilePathAndName)
        Return True
    End Function

    Private Sub SaveXTIDFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveXTIDFile.Click
        ' An empty path means a new or never saved file, so the request goes to Save As with the
        ' same sender and e.
        If sXTIDFile_PathAndName = String.Empty Then
            SaveAsXTIDFile_Click(sender, e)
        Else
            SaveXTIDFile_Function(sXTIDFile_PathAndName)
        End If
    End Sub

    Private Sub SaveAsXTIDFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsXTIDFile.Click
        Dim SaveFile_SFD As New SaveFileDialog
        SaveFile_SFD.InitialDirectory = SetGetPathForXTIDFilesMaybeGenerateFolder()
        ' The time format uses dashes and an underscore because colons are not allowed in Windows
        ' file names.
        SaveFile_SFD.FileName = "XTIDFile_" & DateTime.Now.ToString("dd-MM-yyyy_HH-mm-ss") & ".xtid"
        SaveFile_SFD.Filter = "XML XTIDFileData (*.xtid)|*.xtid"
        If SaveFile_SFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            SaveXTIDFile_Function(SaveFile_SFD.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Writes the controls into the file.
    ''' </summary>
    Friend Function SaveXTIDFile_Function(ByVal sFilePathAndName As String) As Boolean
        ' A fresh object is filled, so saving leaves clsAcceptanceTest.XTIDFileData untouched.
        Dim clsTIDFileData As New clsXTIDFileData
        With clsTIDFileData
            .sResponsiblePerson = tbo_ResponsiblePerson.Text
            .sCompany = tbo_Company.Text
            .sLocation = tbo_Location.Text
            .sStreet = tbo_Street.Text
            .sZIPCode = tbo_ZIPCode.Text
            .sCity = tbo_City.Text
            .sFGNumber = tbo_FGNumber.Text
            ' This join is the inverse of the split in LoadXTIDFile_Function. The round trip holds
            ' only while no entry contains a backslash, because such an entry reloads as two.
            .sInstruments = String.Join("\", lbo_Instruments.Items.Cast(Of Object).Select(Function(o) CStr(o)))
        End With
        ' On a failed save, the path, caption and success message all stay unchanged.
        If Not mod_XMLHandling_SaveXTIDFile(sFilePathAndName, clsTIDFileData) Then Return False
        sXTIDFile_PathAndName = sFilePathAndName
        ProjectWideVariables.sXTIDFile_PathAndName = sFilePathAndName
        Me.Text = Path.GetFileName(sFilePathAndName)
        ShowMsg("""" & Path.GetFileName(sFilePathAndName) & """ successfully saved", ShowMsgImage.Information)
        Return True
    End Function

    ''' <summary>
    ''' The folder of the last .xtid file, or Documents\PowerConfigAdvanced\DeviceTests\XTIDFiles
    ''' (created if missing), the folder frm_StartPowerConverterTest's load starts in.
    ''' </summary>
    Private Function SetGetPathForXTIDFilesMaybeGenerateFolder() As String
        ' The folder of the last loaded or saved file takes priority over the default folder.
        If ProjectWideVariables.sXTIDFile_PathAndName <> String.Empty Then
            Return Path.GetDirectoryName(ProjectWideVariables.sXTIDFile_PathAndName)
        End If
        Dim sFolderPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "PowerConfigAdvanced\DeviceTests\XTIDFiles")
        ' CreateDirectory also creates any missing parent folders.
        If Not Directory.Exists(sFolderPath) Then Directory.CreateDirectory(sFolderPath)
        Return sFolderPath
    End Function
#End Region

#Region "Instruments"
    ''' <summary>
    ''' Name, ID and calibration dates joined with single spaces, as frm_StartPowerConverterTest adds them.
    ''' </summary>
    Private Sub btn_AddInstrument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_AddInstrument.Click
        ' Nothing is validated. Name "DMM" and ID "7" with both date boxes empty give "DMM 7" plus
        ' two trailing spaces.
        lbo_Instruments.Items.Add(tbo_InstrumentName.Text _
                                  & " " & tbo_InstrumentID.Text _
                                  & " " & tbo_InstrumentCalibratedOn.Text _
                                  & " " & tbo_InstrumentCalibratedUntil.Text)
    End Sub

    Private Sub btn_RemoveInstrument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RemoveInstrument.Click
        ' SelectedIndex is -1 when nothing is selected, and RemoveAt(-1) would throw.
        If lbo_Instruments.SelectedIndex >= 0 Then
            lbo_Instruments.Items.RemoveAt(lbo_Instruments.SelectedIndex)
        End If
    End Sub
#End Region

End Class
End Namespace
