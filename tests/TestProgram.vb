Imports System.Reflection
Imports Power_Config_Advanced

' What the test classes share: the program's main window open as in the program while a test runs, and the messages that
' PCA shows on the way closed as a user would close them (frm_Setup's automatic configuration finds no MFU answer while
' the main window loads; an entry that a form's own check refuses), unless a test answers them itself.
Friend Module TestProgram

    <ThreadStatic> Private tmCloseMessages As Timer
    ''' <summary>Set while a test answers (and counts) the messages itself.</summary>
    <ThreadStatic> Friend bTestAnswersMessages As Boolean

    ''' <summary>Opens the program's main window (minimized) unless it is open already: frm_Main's default instance, as the
    ''' My application framework opens it and as the module forms address it (My.Forms makes a new one once the last one
    ''' is closed). Its Load connects to the device of the D2XX stand-in (the files its variables name).</summary>
    Friend Function OpenMainWindowOnce() As frm_Main
        If tmCloseMessages Is Nothing Then
            tmCloseMessages = New Timer With {.Interval = 200}
            AddHandler tmCloseMessages.Tick, Sub() CloseMessages()
            tmCloseMessages.Start()
        End If
        If mod_Functions.mod_Functions_FormSelect("frm_Main") Is Nothing Then
            ' Load ends PCA when the D2XX driver is missing from the system directory; the stand-in goes there as in .ci/run.
            Dim sDriver As String = Environment.SystemDirectory & "\ftd2xx.dll"
            If Not File.Exists(sDriver) Then File.Copy(GetType(FTD2XX).Assembly.Location, sDriver)
            ProjectWideVariables.bApplicationIsTerminated = False
            My.Forms.frm_Main.WindowState = FormWindowState.Minimized
            My.Forms.frm_Main.Show()
        End If
        Return My.Forms.frm_Main
    End Function

    ''' <summary>Closes the main window again, so that the next test starts with one of its own, after the module forms
    ''' (through the main window's own routine, as File>New closes them: only then they let go of the program's events),
    ''' the tool forms and progress bars that a test left open, and forgets the last configuration file; messages are no
    ''' longer closed.</summary>
    Friend Sub CloseMainWindow()
        Dim frmMain As frm_Main = TryCast(mod_Functions.mod_Functions_FormSelect("frm_Main"), frm_Main)
        If frmMain IsNot Nothing Then
            ProjectWideVariables.iUnsavedChanges = 0
            ' The next File dialog opens in the folder of the last configuration file, which the test that loaded it removed.
            ProjectWideVariables.sXPC7File_PathAndName = String.Empty
            GetType(frm_Main).GetMethod("CloseAndRemoveAllOpenedModuleForms", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmMain, New Object() {Nothing, EventArgs.Empty})
            ' A progress bar goes as the program lets it go once its job is done; frm_Setup closes with the main window.
            For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot frmMain And f.MdiParent IsNot frmMain).ToList()
                If TypeOf frmOpen Is frm_ProgressBar Then frmOpen.Dispose() Else frmOpen.Close()
            Next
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
        ' The closed forms' fonts are finalized now, while this thread waits: under Mono, libgdiplus can corrupt its heap
        ' when the finalizer thread frees font families while the UI thread creates fonts for the next test's forms.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    Private Sub CloseMessages()
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frmOpen.Modal And Not bTestAnswersMessages Then frmOpen.Close()
        Next
    End Sub

End Module
