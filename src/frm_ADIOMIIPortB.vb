Imports System.Windows.Forms

Namespace Power_Config_Advanced
Friend Class frm_ADIOMIIPortB
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Returns True unconditionally, so this form's configuration is always reported for adding to
    ''' the parameters.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the designer caption with the form name at load.
        Me.Text = Me.Name
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' CloseReason.ApplicationExitCall: The Exit method of the Application class was invoked.
        ' CloseReason.FormOwnerClosing: Closure of the parent form.
        ' CloseReason.MdiFormClosing: Closure of the parent form of this multiple-document interface (MDI) child form.
        ' CloseReason.None: The reason for the closure was not defined.
        ' CloseReason.TaskManagerClosing: Closure of the Windows Task Manager.
        ' CloseReason.UserClosing: The UI is closing a form or the application closes as the user is shutting down Windows.
        ' CloseReason.WindowsShutDown: The operating system is closing.

        Select Case e.CloseReason
            ' Closing reasons without a Case, and these empty ones, are not cancelled, so the form
            ' really closes.
            Case CloseReason.ApplicationExitCall
                ' Should be set to cancel only on UI level

            Case CloseReason.TaskManagerClosing
                ' Let task manager kill anything anytime

            Case CloseReason.UserClosing
                ' A user close only minimizes the form unless the global flag was set. The flag is
                ' cleared afterwards, so each real close needs it set again.
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                End If
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown
                ' Windows could not be prevented from rebooting, so we can kill straight away
        End Select

    End Sub

End Class
End Namespace
