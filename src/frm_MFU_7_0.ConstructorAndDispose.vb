Imports Power_Config_Advanced.mod_Functions_Global_Variables

Imports System.IO.Ports
Imports System.ComponentModel

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_7_0
    Inherits System.Windows.Forms.Form

    '==============================================================================================================================================
    'need to create handler for every control being handled by a sub else they produce a FC if they get updated by a load in the wrong sequence
    Private _handler As New EventHandler(Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me))
    '==============================================================================================================================================

    '==============================================================================================================================================
    'Global variables in this form
    Dim iTimerExtensionCounter As Integer = 10
    Dim iMFUCommandNOPTimer As Integer = 0
    Dim bLoadModuleSearchReady As Boolean = False
    Dim bFormCompletelyLoaded As Boolean = False
    Dim iUSIRescanTimer As Integer = 0
    '==============================================================================================================================================

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, never from the
            ' finalizer. The Nothing check covers a form that never created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form still releases its resources even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
