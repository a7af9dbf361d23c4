' Form that always answers True to the add-configuration-to-parameters check and names its window
' after itself on load. When the user closes it, it minimizes instead, unless the shared flag in
' mod_Variables has been set beforehand.
Option Strict Off
Option Explicit On
Namespace Power_Config_Advanced
Friend Class frm_DDS_7_0
    Implements Ichk_AddConfigurationToParameters    'the interface

#Region "constructors"
    '##########################################
    '# C/TOR
    '##########################################

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "properties"
    '##########################################
    '# properties
    '##########################################

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            ' Always True, so any caller asking through the interface is told to add this form's
            ' configuration.
            pbchk_AddConfigurationToParameters = True
        End Get
    End Property
#End Region

#Region "functions"
    '##########################################
    '# functions
    '##########################################


#End Region

#Region "Form loading"
    '##########################################
    '# Form loading
    '##########################################

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Text = Me.Name
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            ' Exit calls, Task Manager and Windows shutdown leave e.Cancel untouched, so the form
            ' really closes.
            Case System.Windows.Forms.CloseReason.ApplicationExitCall

            Case System.Windows.Forms.CloseReason.TaskManagerClosing

            Case System.Windows.Forms.CloseReason.UserClosing
                ' A user close is cancelled and minimized, keeping this form instance alive.
                If Not mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    e.Cancel = True
                    WindowState = System.Windows.Forms.FormWindowState.Minimized
                End If
                ' The flag is cleared on both paths, so each real close needs it set again just
                ' before calling Close.
                mod_Variables.FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case System.Windows.Forms.CloseReason.WindowsShutDown

        End Select
    End Sub
#End Region

End Class

End Namespace
