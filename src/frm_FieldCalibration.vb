Imports System.IO

Namespace Power_Config_Advanced
''' <summary>
''' Tools>Field Calibration: shows a field calibration file (.txt) from the folder that
''' Settings>Directories names (ProjectWideVariables.sFieldCalibrationFile_Path).
''' </summary>
Friend Class frm_FieldCalibration

    ''' <summary>
    ''' Starts the dialog in the folder of the last loaded field calibration file; an empty path
    ''' leaves the dialog's own default folder.
    ''' </summary>
    Private Sub LoadFieldCalibrationFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadFieldCalibrationFile.Click
        Dim LoadFile_OFD As New OpenFileDialog
        If ProjectWideVariables.sFieldCalibrationFile_Path <> String.Empty Then
            LoadFile_OFD.InitialDirectory = ProjectWideVariables.sFieldCalibrationFile_Path
        End If
        LoadFile_OFD.Filter = "Field calibration files (*.txt)|*.txt|All files (*.*)|*.*"
        If LoadFile_OFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            LoadFieldCalibrationFile_Function(LoadFile_OFD.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Shows the name and full text of the file, then keeps its folder for the next dialog. If
    ''' ReadAllText throws, the label already shows the new name while the text box and stored
    ''' folder stay unchanged.
    ''' </summary>
    Friend Sub LoadFieldCalibrationFile_Function(ByVal sFilePathAndName As String)
        lbl_FieldCalibrationFile.Text = Path.GetFileName(sFilePathAndName)
        tbo_FieldCalibrationData.Text = File.ReadAllText(sFilePathAndName)
        ProjectWideVariables.sFieldCalibrationFile_Path = Path.GetDirectoryName(sFilePathAndName)
    End Sub

End Class
End Namespace
