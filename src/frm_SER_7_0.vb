' Form captions itself with its Name, reports True for the configuration-parameters interface, and
' minimizes instead of closing on a user close unless a shared flag is set.
Namespace Power_Config_Advanced
Friend Class frm_SER_7_0
    Implements Ichk_AddConfigurationToParameters

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = Me.Name

    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Application exit, Task Manager and Windows shutdown fall through untouched, so those
        ' closes proceed normally.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                End If
                ' The reset runs whether or not the close was cancelled, so the next user close
                ' minimizes again by default.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub
End Class
End Namespace
