' Makes the form report True for Ichk_AddConfigurationToParameters and titles it with its own Name
' on load. When the user closes it, the form is minimized instead unless
' FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set.
Option Explicit On
Option Infer Off

Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortB
    Implements Ichk_AddConfigurationToParameters


    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.Name
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                End If
                ' The flag is cleared after every user close, so it allows one real close and the
                ' next close minimizes again.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown
        End Select

    End Sub

End Class
End Namespace
