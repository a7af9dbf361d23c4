' Form reports True for the configuration-parameters interface, captions itself with its own Name,
' and turns a user close into a minimize unless a shared flag requests a real close.
Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIPortB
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
        ' Only a user close is intercepted; the other listed reasons have empty branches, so those
        ' closes go ahead.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                End If
                ' The flag is cleared after every user close, so each real close must set it
                ' again.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

End Class
End Namespace
