Imports Power_Config_Advanced

' What the family test classes share: the main window open as in the program while a test runs. The message that PCA
' shows while the main window loads (frm_Setup's automatic configuration finds no MFU answer) is closed as a user would.
Friend Module TestProgram

    ''' <summary>Opens frm_Main (minimized) unless it is open already.</summary>
    Friend Sub OpenMainWindowOnce()
        If mod_Functions.mod_Functions_FormSelect("frm_Main") IsNot Nothing Then Return
        Using tmCloseMessages As New Timer With {.Interval = 200}
            AddHandler tmCloseMessages.Tick, Sub() CloseModalForms()
            tmCloseMessages.Start()
            Dim frmMain As New frm_Main()
            frmMain.Name = "frm_Main"
            frmMain.WindowState = FormWindowState.Minimized
            frmMain.Show()
        End Using
    End Sub

    ''' <summary>Closes the main window again, so that the next test (or test class) starts with one of its own.</summary>
    Friend Sub CloseMainWindow()
        Dim frmMain As frm_Main = TryCast(mod_Functions.mod_Functions_FormSelect("frm_Main"), frm_Main)
        If frmMain Is Nothing Then Return
        ProjectWideVariables.iUnsavedChanges = 0
        frmMain.Close()
        Dim swWaited As Stopwatch = Stopwatch.StartNew()
        While frmMain.BackGroundWorker.IsBusy And swWaited.ElapsedMilliseconds < 10000
            Application.DoEvents()
        End While
    End Sub

    Private Sub CloseModalForms()
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frmOpen.Modal Then frmOpen.Close()
        Next
    End Sub

End Module
