' Turns a user's close of this form into a minimize, unless the shared flag asks for a real close,
' in which case handlers are removed first.
Imports System.Resources
Imports Power_Config_Advanced.mod_Variables



Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters


    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        Select Case e.CloseReason
            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                ' Cancelling keeps the form and its state alive while it is only minimized.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()

                End If
                ' The flag is reset after each user close, so the next close minimizes again
                ' unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown

            Case CloseReason.ApplicationExitCall   '<-- Dont think this ever gets triggered if showing as a modal dialog
        End Select

    End Sub

End Class
End Namespace
