Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_3
    Inherits System.Windows.Forms.Form

    Private _handler As EventHandler = New EventHandler(Sub(sender As Object, e As EventArgs)
                                                            mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                                        End Sub)
    Private iTimerExtensionCounter As Integer = 10
    Private iMFUCommandNOPTimer As Integer = 0
    Private bFormCompletelyLoaded As Boolean = False
    Private iUSIRescanTimer As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class
End Namespace
