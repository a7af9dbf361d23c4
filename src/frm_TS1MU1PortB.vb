Option Explicit On

Namespace Power_Config_Advanced
''' <summary>
''' Placeholder form for one port; it only reports inclusion in the configuration and minimizes on a
''' plain user close.
''' </summary>
Friend Class frm_TS1MU1PortB
    Implements Ichk_AddConfigurationToParameters
    '*****************************************************************************************************
    '*****************************************************************************************************
    '****
    '****  FILENAME:       TS1MU1PortB.vb
    '****
    '****  DESCRIPTION:    This is a dummy form
    '****
    '*****************************************************************************************************
    '*****************************************************************************************************

    ' <<<<<    SUPPORT FOR THE INDIVIDUAL FORM FELLOW CHECKBOXES - START >>>>>
    '    ' ::::> THIS FORM DOESN'T HAVE FELLOW CHECKBOXES
    ' <<<<<    SUPPORT FOR THE INDIVIDUAL FORM FELLOW CHECKBOXES - END >>>>>

    ' <<<<<    SUPPORT FOR THE <ADD THE PARAMETERS OF THIS FORM> CHECKBOX - START >>>>>
    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            ' Always True, so this form's parameters are always requested for the configuration.
            Return True 'WARNING it'll be disregarded in the AddConfigurationToParameters function if this page is disabled
        End Get
    End Property
    ' <<<<<    SUPPORT FOR THE <ADD THE PARAMETERS OF THIS FORM> CHECKBOX - END >>>>>


    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This replaces the designer caption with the form name on every load.
        Me.Text = Me.Name
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Close reasons not listed here, such as an owner or MDI parent closing, fall through
        ' without cancelling, so the form closes.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                ' The application is closing, so explicitly unloading this form is fine.
                '     It's also fine not to cancel this event, just let the form unload.
            Case CloseReason.TaskManagerClosing
                ' The Windows task manager is closing the application.
                ' ... JUST LET THE APPLICATION CLOSE ITSELF FROM THE TASK MANAGER.
                '
                ' The application is closing from the Windows task manager, so explicitly unloading this form is fine.
                '     It's also fine not to cancel this event, just let the form unload.
            Case CloseReason.UserClosing
                ' The user clicked the red "X" in the upper right corner of the form.
                If Not mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    ' Cancel the close and minimize the form instead, so the configuration selections are kept.
                    e.Cancel = True
                    ' Cancelling keeps the form undisposed, so it can be shown again later.
                    Me.WindowState = FormWindowState.Minimized
                End If
                ' The flag is cleared after every user close, whether or not it was set, so it
                ' allows only one real close; set it again before each close that must not
                ' minimize.
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                ' They are closing Windows.  ALL applications are closing.  This form had better let go of everything now.
                '     It's also fine not to cancel this event, just let the form unload.
        End Select
    End Sub

End Class
End Namespace
