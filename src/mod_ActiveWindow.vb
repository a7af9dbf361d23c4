Namespace Power_Config_Advanced
''' <summary>
''' The program's own GetActiveWindow, in place of user32's that each module form declared for its live view: Mono has
''' no user32, and the Declare threw EntryPointNotFoundException on every timer tick.
''' </summary>
Module mod_ActiveWindow

    ''' <summary>
    ''' The handle of the program's active form. Where no form is reported active (the program in the background, or X
    ''' without a window manager, as under Xvfb, which reports none), the form opened last counts as the active one,
    ''' so an open dialog still pauses the live view of the form below it.
    ''' </summary>
    Friend Function GetActiveWindow() As IntPtr
        Dim frmActive As Form = Form.ActiveForm
        ' The module forms are children of the main window: the window manager reports the main window, its child counts.
        If frmActive IsNot Nothing AndAlso frmActive.ActiveMdiChild IsNot Nothing Then frmActive = frmActive.ActiveMdiChild
        If frmActive Is Nothing AndAlso Application.OpenForms.Count > 0 Then
            frmActive = Application.OpenForms(Application.OpenForms.Count - 1)
        End If
        Return If(frmActive Is Nothing, IntPtr.Zero, frmActive.Handle)
    End Function

End Module
End Namespace
