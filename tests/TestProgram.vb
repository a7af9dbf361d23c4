Imports Power_Config_Advanced

' What the family test classes share: the main window open as in the program while a test runs, and the messages that
' PCA shows on the way closed as a user would close them (frm_Setup's automatic configuration finds no MFU answer while
' the main window loads; an entry that a form's own check refuses), unless a test answers them itself.
Friend Module TestProgram

    <ThreadStatic> Private tmCloseMessages As Timer
    ''' <summary>Set while a test answers (and counts) the messages itself.</summary>
    <ThreadStatic> Friend bTestAnswersMessages As Boolean

    ''' <summary>Opens frm_Main (minimized) unless it is open already.</summary>
    Friend Sub OpenMainWindowOnce()
        If tmCloseMessages Is Nothing Then
            tmCloseMessages = New Timer With {.Interval = 200}
            AddHandler tmCloseMessages.Tick, Sub() CloseMessages()
            tmCloseMessages.Start()
        End If
        If mod_Functions.mod_Functions_FormSelect("frm_Main") IsNot Nothing Then Return
        Dim frmMain As New frm_Main()
        frmMain.Name = "frm_Main"
        frmMain.WindowState = FormWindowState.Minimized
        frmMain.Show()
    End Sub

    ''' <summary>Closes the main window again, so that the next test (or test class) starts with one of its own; messages
    ''' are no longer closed.</summary>
    Friend Sub CloseMainWindow()
        Dim frmMain As frm_Main = TryCast(mod_Functions.mod_Functions_FormSelect("frm_Main"), frm_Main)
        If frmMain IsNot Nothing Then
            ProjectWideVariables.iUnsavedChanges = 0
            frmMain.Close()
            Dim swWaited As Stopwatch = Stopwatch.StartNew()
            While frmMain.BackGroundWorker.IsBusy And swWaited.ElapsedMilliseconds < 10000
                Application.DoEvents()
            End While
        End If
        If tmCloseMessages IsNot Nothing Then
            tmCloseMessages.Dispose()
            tmCloseMessages = Nothing
        End If
    End Sub

    Private Sub CloseMessages()
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frmOpen.Modal And Not bTestAnswersMessages Then frmOpen.Close()
        Next
    End Sub

End Module
