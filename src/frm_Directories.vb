' Lets the user view and edit the folders held in ProjectWideVariables for a set of file types,
' with one text box per setting. On load the boxes are filled from the shared settings, and then
' click, enter and leave handlers are attached to each text box placed directly on the form.
' Clicking or entering a box makes it the current box in tbo, records its text in a label and
' enables Browse. Leaving a box whose text names an existing folder, or picking a folder with
' Browse, writes every box back to the shared settings. A non-existent folder restores the
' recorded text instead.
Imports System.Windows.Forms.Control
Imports System.IO
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Public Class frm_Directories

#Region " Variables & Constants & Attributes"

    ''' <summary>
    ''' Stored in a field so that a single delegate, bound to this form, is what gets handed to
    ''' mod_Functions_AddCommonHandlers. A later RemoveHandler would need that same instance.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
    ''' <summary>
    ''' Holds the box most recently clicked or entered. Load sets it to Nothing, and Nothing means
    ''' no box is chosen yet; both Browse and the Leave handler test for that.
    ''' </summary>
    Private tbo As TextBox = New TextBox()
#End Region

#Region " Sub / Function"

    Private Sub LoadThisForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This Sub is automatically called while loading this form.

        tbo = Nothing

        ' Browse stays disabled until a box is clicked or entered, because tbo is Nothing until then.
        btn_Bowse.Enabled = False

        ' The boxes are filled before any handler is attached, so the initial assignments to Text
        ' raise none of the handlers added by AddHandlers.
        Call TextBoxes_Init()

        Call AddHandlers()

    End Sub

    Private Sub CloseThisForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' This Sub is automatically called while the user close this form.

        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall

            Case CloseReason.TaskManagerClosing

            ' Handlers are detached only when the user closes the form; every other close reason
            ' takes no action.
            Case CloseReason.UserClosing

                Call RemoveHandlers()

            Case CloseReason.WindowsShutDown

        End Select

    End Sub

    Private Sub AddHandlers()
        ' This Sub is used to add handler for selected objects.

        For Each ctrl As Control In Me.Controls

            ' Only controls that sit directly on the form are visited, so a text box inside a
            ' panel or group box would get none of these handlers.
            If TypeOf ctrl Is TextBox Then

                ' Click and Enter share one handler, so choosing a box with the mouse or by
                ' tabbing into it makes it current in the same way.
                AddHandler ctrl.Click, AddressOf GenericTextBoxClickHandler
                AddHandler ctrl.Enter, AddressOf GenericTextBoxClickHandler
                AddHandler ctrl.Leave, AddressOf GenericTextBoxLeaveHandler
            End If
        Next

        mod_Functions.mod_Functions_AddCommonHandlers(Me, _handler)

    End Sub

    Private Sub RemoveHandlers()
        ' This Sub is used to remove handler for selected objects.

        For Each ctrl As Control In Me.Controls

            If TypeOf ctrl Is TextBox Then
                ' Only Click is detached here; the Enter and Leave handlers attached in
                ' AddHandlers remain.
                RemoveHandler ctrl.Click, AddressOf GenericTextBoxClickHandler
            End If
        Next

    End Sub

    Private Sub GenericTextBoxClickHandler(ByVal sender As Object, e As EventArgs)

        tbo = CType(sender, TextBox)

        ' The name length minus 4 is passed, and 4 matches the tbo_ prefix of the box names. For
        ' tbo_InfoFile_Path, which has 17 characters, the count is 13.
        lbl_SelectedTextBox.Text = mod_Functions_StringRight(tbo.Name, tbo.Name.Length - 4)
        ' Keeps the text as it was at selection time; CheckIfDirectoryExists copies it back into
        ' the box when a new entry is rejected.
        lbl_SelectedTextBoxContent.Text = tbo.Text

        btn_Bowse.Enabled = True

    End Sub

    Private Sub GenericTextBoxLeaveHandler(ByVal sender As Object, e As EventArgs)

        ' tbo is the box clicked or entered last, which is the box being left. Only that box's
        ' text is checked, yet a pass writes every field back to the shared settings.
        If tbo IsNot Nothing AndAlso CheckIfDirectoryExists(tbo.Text) Then Call UpdateProjectWideVariables()

    End Sub

    Private Sub TextBoxes_Init()
        ' This Sub is used to initiate default path variables for each file type.

        If Not String.IsNullOrEmpty(ProjectWideVariables.sxxxFile_RootPath) Then tbo_xxxFile_RootPath.Text = ProjectWideVariables.sxxxFile_RootPath

        If Not String.IsNullOrEmpty(ProjectWideVariables.sXGPBFile_PathAndName) Then tbo_XGPBFile_PathAndName.Text = Path.GetDirectoryName(ProjectWideVariables.sXGPBFile_PathAndName)
        If Not String.IsNullOrEmpty(ProjectWideVariables.sXPC7File_PathAndName) Then tbo_XPC7File_PathAndName.Text = Path.GetDirectoryName(ProjectWideVariables.sXPC7File_PathAndName)
        If Not String.IsNullOrEmpty(ProjectWideVariables.sXREPFile_PathAndName) Then tbo_XREPFile_PathAndName.Text = Path.GetDirectoryName(ProjectWideVariables.sXREPFile_PathAndName)
        If Not String.IsNullOrEmpty(ProjectWideVariables.sXTIDFile_PathAndName) Then tbo_XTIDFile_PathAndName.Text = Path.GetDirectoryName(ProjectWideVariables.sXTIDFile_PathAndName)
        If Not String.IsNullOrEmpty(ProjectWideVariables.sXTSTFile_PathAndName) Then tbo_XTSTFile_PathAndName.Text = Path.GetDirectoryName(ProjectWideVariables.sXTSTFile_PathAndName)
        If Not String.IsNullOrEmpty(ProjectWideVariables.sXUDTFile_PathAndName) Then tbo_XUDTFile_PathAndName.Text = Path.GetDirectoryName(ProjectWideVariables.sXUDTFile_PathAndName)
        If Not String.IsNullOrEmpty(ProjectWideVariables.sUSBDiagnosticLogFile_PathAndName) Then tbo_USBDiagnosticLogFile_PathAndName.Text = Path.GetDirectoryName(ProjectWideVariables.sUSBDiagnosticLogFile_PathAndName)
        If Not String.IsNullOrEmpty(ProjectWideVariables.sDataLoggerLogFile_PathAndName) Then tbo_DataLoggerLogFile_PathAndName.Text = Path.GetDirectoryName(ProjectWideVariables.sDataLoggerLogFile_PathAndName)
        If Not String.IsNullOrEmpty(ProjectWideVariables.sMFULogBookFile_PathAndName) Then tbo_MFULogBookFile_PathAndName.Text = Path.GetDirectoryName(ProjectWideVariables.sMFULogBookFile_PathAndName)

        ' The _Path settings are shown as stored. For any empty setting, the box keeps its
        ' designer text.
        If Not String.IsNullOrEmpty(ProjectWideVariables.sDataStorageValuesFile_Path) Then tbo_DataStorageValuesFile_Path.Text = ProjectWideVariables.sDataStorageValuesFile_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sMeasuredADCValuesFile_Path) Then tbo_MeasuredADCValuesFile_Path.Text = ProjectWideVariables.sMeasuredADCValuesFile_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sInterlockListFile_Path) Then tbo_InterlockListFile_Path.Text = ProjectWideVariables.sInterlockListFile_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sParameterFiles_Path) Then tbo_ParameterFiles_Path.Text = ProjectWideVariables.sParameterFiles_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sDecryptedXREPFiles_Path) Then tbo_DecryptedXREPFiles_Path.Text = ProjectWideVariables.sDecryptedXREPFiles_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sModuleTest_Path) Then tbo_ModuleTest_Path.Text = ProjectWideVariables.sModuleTest_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sPowerConverterTest_Path) Then tbo_PowerConverterTest_Path.Text = ProjectWideVariables.sPowerConverterTest_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sDownloadedXPC7File_Path) Then tbo_DownloadedXPC7File_Path.Text = ProjectWideVariables.sDownloadedXPC7File_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sFieldCalibrationFile_Path) Then tbo_FieldCalibrationFile_Path.Text = ProjectWideVariables.sFieldCalibrationFile_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sInfoFile_Path) Then tbo_InfoFile_Path.Text = ProjectWideVariables.sInfoFile_Path
        If Not String.IsNullOrEmpty(ProjectWideVariables.sExtRAMDataFile_Path) Then tbo_ExtRAMDataFile_Path.Text = ProjectWideVariables.sExtRAMDataFile_Path

    End Sub

    Private Sub btn_Bowse_Click(sender As Object, e As EventArgs) Handles btn_Bowse.Click
        ' Bowse for the selected file path.

        If tbo IsNot Nothing Then

            fbd_FolderBrowserDialog.Description = "Select a folder for to place the decrypted file in."

            If fbd_FolderBrowserDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' A backslash is appended to the chosen folder, so picking D:\Logs puts D:\Logs\
                ' into the box.
                tbo.Text = fbd_FolderBrowserDialog.SelectedPath + "\"
                ' Every box is written back, not only this one. No existence check runs here,
                ' because the dialog returned OK with a chosen folder.
                Call UpdateProjectWideVariables()
            End If
        Else

            ' Reached when Browse is clicked while no box is current.
            ShowMsg("First select a file type.", , "Select a file type above", "Microsoft Sans Serif", 8)
        End If
    End Sub

    Private Sub UpdateProjectWideVariables()
        ' Update the ProjectWideVariables 

        ProjectWideVariables.sxxxFile_RootPath = tbo_xxxFile_RootPath.Text

        ' From here on, the _PathAndName settings receive the box folder joined with the file
        ' name already stored in the setting.
        ProjectWideVariables.sXGPBFile_PathAndName = CombineFolderAndFileName(tbo_XGPBFile_PathAndName.Text, ProjectWideVariables.sXGPBFile_PathAndName)
        ProjectWideVariables.sXPC7File_PathAndName = CombineFolderAndFileName(tbo_XPC7File_PathAndName.Text, ProjectWideVariables.sXPC7File_PathAndName)
        ProjectWideVariables.sXREPFile_PathAndName = CombineFolderAndFileName(tbo_XREPFile_PathAndName.Text, ProjectWideVariables.sXREPFile_PathAndName)
        ProjectWideVariables.sXTIDFile_PathAndName = CombineFolderAndFileName(tbo_XTIDFile_PathAndName.Text, ProjectWideVariables.sXTIDFile_PathAndName)
        ProjectWideVariables.sXTSTFile_PathAndName = CombineFolderAndFileName(tbo_XTSTFile_PathAndName.Text, ProjectWideVariables.sXTSTFile_PathAndName)
        ProjectWideVariables.sXUDTFile_PathAndName = CombineFolderAndFileName(tbo_XUDTFile_PathAndName.Text, ProjectWideVariables.sXUDTFile_PathAndName)
        ProjectWideVariables.sUSBDiagnosticLogFile_PathAndName = CombineFolderAndFileName(tbo_USBDiagnosticLogFile_PathAndName.Text, ProjectWideVariables.sUSBDiagnosticLogFile_PathAndName)
        ProjectWideVariables.sDataLoggerLogFile_PathAndName = CombineFolderAndFileName(tbo_DataLoggerLogFile_PathAndName.Text, ProjectWideVariables.sDataLoggerLogFile_PathAndName)
        ProjectWideVariables.sMFULogBookFile_PathAndName = CombineFolderAndFileName(tbo_MFULogBookFile_PathAndName.Text, ProjectWideVariables.sMFULogBookFile_PathAndName)

        ProjectWideVariables.sDataStorageValuesFile_Path = tbo_DataStorageValuesFile_Path.Text
        ProjectWideVariables.sMeasuredADCValuesFile_Path = tbo_MeasuredADCValuesFile_Path.Text
        ProjectWideVariables.sInterlockListFile_Path = tbo_InterlockListFile_Path.Text
        ProjectWideVariables.sParameterFiles_Path = tbo_ParameterFiles_Path.Text
        ProjectWideVariables.sDecryptedXREPFiles_Path = tbo_DecryptedXREPFiles_Path.Text
        ProjectWideVariables.sModuleTest_Path = tbo_ModuleTest_Path.Text
        ProjectWideVariables.sPowerConverterTest_Path = tbo_PowerConverterTest_Path.Text
        ProjectWideVariables.sDownloadedXPC7File_Path = tbo_DownloadedXPC7File_Path.Text
        ProjectWideVariables.sFieldCalibrationFile_Path = tbo_FieldCalibrationFile_Path.Text
        ProjectWideVariables.sInfoFile_Path = tbo_InfoFile_Path.Text
        ProjectWideVariables.sExtRAMDataFile_Path = tbo_ExtRAMDataFile_Path.Text

    End Sub

    Private Function CombineFolderAndFileName(folder As String, pathAndName As String) As String

        Return Path.Combine(If(folder, ""), Path.GetFileName(If(pathAndName, "")))
    End Function

    ''' <summary>
    ''' Inside this function, the parameter name path hides System.IO.Path, because VB names ignore
    ''' case.
    ''' </summary>
    Private Function CheckIfDirectoryExists(path As String) As Boolean

        ' An empty or Nothing path shows no message and falls through to the function's default
        ' result, False. As a result, clearing a box writes nothing back to the settings.
        If Not String.IsNullOrEmpty(path) Then

            If System.IO.Directory.Exists(path) Then
                Return True
            Else

                ' The message is raised only for a non-empty path that names no existing
                ' directory.
                ShowMsg("This directory does not exist. The previous path is therefore not changed.", , "The old entry is retained", "Microsoft Sans Serif", 8)

                ' Depends on tbo still being the box that is being left and on the label still
                ' holding that box's text from when it was selected.
                tbo.Text = lbl_SelectedTextBoxContent.Text

                Return False
            End If
        Else

        End If
    End Function
#End Region

End Class
End Namespace
