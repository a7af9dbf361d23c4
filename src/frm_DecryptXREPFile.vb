' Lets the user pick a .xrep report file, choose where its decrypted copy goes, and run the
' decryption with a password typed twice. Browse sets the private fields holding the source path
' and its bare file name, fills the destination box, and enables the Change and Decrypt buttons.
' Both of those handlers read the fields that Browse set, so they must follow it. The last browsed
' folder is stored in the shared ProjectWideVariables path so the next dialog opens there. After a
' successful run the form clears its boxes and disables both buttons again.
Imports System
Imports System.IO
Imports System.Convert
Imports ShowMessage
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports System.Drawing.SystemIcons

Namespace Power_Config_Advanced
Public Class frm_DecryptXREPFile
    ''' <summary>
    ''' Full path chosen in the open dialog; the Decrypt handler reads it as the source file.
    ''' </summary>
    Private strFileToDecrypt As String
    ''' <summary>
    ''' Ends up holding only the file name with extension of the chosen file, which the folder
    ''' picker uses to rebuild the destination path.
    ''' </summary>
    Private strOutputDecrypt As String
    '********************************************************************************************************
    '* Form level actions
    '********************************************************************************************************

    '- When the form loads ... ---------------------------------------------------------------------
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    '- When the form closes ... ---------------------------------------------------------------------
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    '********************************************************************************************************
    '* Instrument and device control ojects actions
    '********************************************************************************************************

    Private Sub btnBrowseDecrypt_Click(sender As System.Object, e As System.EventArgs) Handles btn_BrowseDecrypt.Click
        ' On first use the start folder defaults to a DeviceTests subfolder under My Documents,
        ' created if absent so the dialog has a real folder to open.
        If ProjectWideVariables.sDecryptedXREPFiles_Path = string.empty
            ProjectWideVariables.sDecryptedXREPFiles_Path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            ProjectWideVariables.sDecryptedXREPFiles_Path = Path.Combine(ProjectWideVariables.sDecryptedXREPFiles_Path, "PowerConfigAdvanced\DeviceTests")
            If Directory.Exists(ProjectWideVariables.sDecryptedXREPFiles_Path) = False Then Directory.CreateDirectory(ProjectWideVariables.sDecryptedXREPFiles_Path)
        End If
        OpenFileDialog.InitialDirectory = ProjectWideVariables.sDecryptedXREPFiles_Path
        OpenFileDialog.FileName = ".xrep"
        OpenFileDialog.Filter = "PCA Report Files (*.xrep) | *.xrep"
        OpenFileDialog.Title = "Choose a file to decrypt"
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            strFileToDecrypt = OpenFileDialog.FileName
            tbo_FileToDecrypt.text = strFileToDecrypt
            Dim right As Integer = 0
            Dim left As Integer = 0
            'find the last backslash in the path
            Do Until strFileToDecrypt.IndexOf("\"c, left) = -1
                ' When the loop ends, right is the index of the last backslash, e.g. 7 for
                ' C:\Data\run.xrep; left steps past each match so IndexOf never finds the same one
                ' twice.
                right = strFileToDecrypt.IndexOf("\"c, left)
                left = right + 1
            Loop
            'the extracted filename will become strOutPutDecrypt
            strOutputDecrypt = strFileToDecrypt.Substring(0, strFileToDecrypt.Length - 8)
            Dim dir As String = strFileToDecrypt.Substring(0, right + 1)
            If right + 1 <= strOutputDecrypt.Length Then
                strOutputDecrypt = strOutputDecrypt.Substring(right + 1)
                tbo_DestinationDecrypt.Text = dir + strOutputDecrypt.Replace("_"c, "."c)
            End If
            ' For C:\Data\run.xrep this gives run.xrep, and the destination box becomes
            ' C:\Data\run.xrep_decrypted, beside the source.
            strOutputDecrypt = Path.GetFileName(strFileToDecrypt)
            tbo_DestinationDecrypt.Text = strFileToDecrypt + "_decrypted"
            btn_Decrypt.Enabled = True
            btn_ChangeDecrypt.Enabled = True
            ' Remembers this file's folder so the next Browse opens there.
            ProjectWideVariables.sDecryptedXREPFiles_Path = Path.GetDirectoryName(strFileToDecrypt)
        End If

    End Sub
    Private Sub btnChangeDecrypt_Click(sender As System.Object, e As System.EventArgs) Handles btn_ChangeDecrypt.Click
        FolderBrowserDialog.Description = "Select a folder for to place the decrypted file in."
        If FolderBrowserDialog.ShowDialog() = DialogResult.OK Then
            ' Reuses the bare name from Browse, so for run.xrep and folder D:\Out the destination
            ' is D:\Out\run.xrep_decrypted; the button is only enabled after Browse has set that
            ' name.
            tbo_DestinationDecrypt.Text = FolderBrowserDialog.SelectedPath + "\" + strOutputDecrypt + "_decrypted"
        End If
    End Sub
    Private Sub btnDecrypt_Click(sender As System.Object, e As System.EventArgs) Handles btn_Decrypt.Click
        Dim totalBytesProcessed As Int64 = 0
        ' CR LF pair used to put blank lines in the completion message.
        Dim carriageReturn As String = Convert.ToChar(13) + Convert.ToChar(10)
        ' Both boxes must be non-empty and equal before DecryptFile runs, which guards against a
        ' mistyped password.
        If tbo_ConfirmPasswordDecrypt.Text <> "" And tbo_PasswordDecrypt.Text <> "" Then
            If tbo_ConfirmPasswordDecrypt.Text = tbo_PasswordDecrypt.Text Then
                ' Decrypts into the path in the destination box, which the user may have edited,
                ' and returns a byte count.
                totalBytesProcessed = DecryptFile(strFileToDecrypt, tbo_DestinationDecrypt.Text, tbo_PasswordDecrypt.Text)
                ' A zero or positive count means success; any negative value is reported as a
                ' wrong password.
                If totalBytesProcessed >= 0 Then
                    ShowMsg("Decryption Complete" + carriageReturn + carriageReturn + "Total bytes processed = " + totalBytesProcessed.ToString(), ShowMsgImage.Information, "Decryption Done", "Microsoft Sans Serif", 8)
                    ' Resets the form to its starting state, so a new file must be browsed before
                    ' decrypting again.
                    tbo_FileToDecrypt.Text = "Click Browse to load file."
                    tbo_PasswordDecrypt.Text = ""
                    tbo_ConfirmPasswordDecrypt.Text = ""
                    tbo_DestinationDecrypt.Text = ""
                    btn_ChangeDecrypt.Enabled = False
                    btn_Decrypt.Enabled = False
                Else
                    ShowMsg("Please check to make sure that you entered the correct password.", ShowMsgImage.Warning, "Invalid Password.", "Microsoft Sans Serif", 8)
                    ' Only the password boxes are cleared on failure; the file, destination and
                    ' enabled buttons are kept, so the user can retry with another password.
                    tbo_PasswordDecrypt.Text = ""
                    tbo_ConfirmPasswordDecrypt.Text = ""
                End If
            Else
                ShowMsg("Please re-enter your password.", ShowMsgImage.Exclamation, "Passwords do not match.", "Microsoft Sans Serif", 8)
                tbo_PasswordDecrypt.Text = ""
                tbo_ConfirmPasswordDecrypt.Text = ""
            End If
        Else
            ShowMsg("You need to enter your password.", ShowMsgImage.Exclamation, "Passwords are empty.", "Microsoft Sans Serif", 8)
        End If
    End Sub
End Class
End Namespace
