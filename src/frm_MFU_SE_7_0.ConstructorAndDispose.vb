' Builds the form through the designer's InitializeComponent, holds timer counters and a
' load-complete flag, and releases designer components when disposed.
Imports System.ComponentModel

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Routes control content or index changes to a module routine, passing this form along with
    ''' the sender and event arguments.
    ''' </summary>
    Private _handler As System.EventHandler = Sub(sender As Object, e As System.EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
    Private iTimerExtensionCounter As Int32 = 10
    Private iMFUCommandNOPTimer As Int32 = 0
    Private bFormCompletelyLoaded As Boolean = False
    Private iUSIRescanTimer As Integer = 0

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, and the Finally block still disposes
        ' the base form if that throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
