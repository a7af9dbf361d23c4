Imports Power_Config_Advanced

' What the test classes share: the main window open as in the program, and the message boxes that PCA shows on the way
' (frm_Setup's automatic configuration finds no MFU answer at start) closed as a user would close them.
Friend Module TestProgram

    <ThreadStatic> Private tmCloseMessages As Timer

    ''' <summary>Opens frm_Main (minimized) unless it is open already; modal messages shown on this thread are closed.</summary>
    Friend Sub OpenMainWindowOnce()
        If tmCloseMessages Is Nothing Then
            tmCloseMessages = New Timer With {.Interval = 200}
            AddHandler tmCloseMessages.Tick, Sub() CloseModalForms()
            tmCloseMessages.Start()
        End If
        If mod_Functions.mod_Functions_FormSelect("frm_Main") Is Nothing Then
            Dim frmMain As New frm_Main()
            frmMain.Name = "frm_Main"
            frmMain.WindowState = FormWindowState.Minimized
            frmMain.Show()
        End If
    End Sub

    Private Sub CloseModalForms()
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If frmOpen.Modal Then frmOpen.Close()
        Next
    End Sub

End Module
