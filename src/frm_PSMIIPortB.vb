' Implements Ichk_AddConfigurationToParameters with a constant True and turns a user's close into
' minimising unless a global flag requests a real close.
Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortB
    Inherits System.Windows.Forms.Form
    Implements Ichk_AddConfigurationToParameters

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return True
        End Get
    End Property

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.Name
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' Both statements after Then run only when the flag is False, so only then is the
                ' close cancelled and the window minimised.
                If mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then e.Cancel = True : Me.WindowState = FormWindowState.Minimized
                ' The flag is cleared on every user close, so it allows one real close per
                ' setting.
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

End Class
End Namespace
