' Builds the form's controls on construction, holds its counters and load flag, and on disposal
' releases the designer's component container before the base form's own cleanup.
Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer

    Private _handler As EventHandler = Sub(sender, e) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)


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
            ' Components are released only on an explicit dispose; on the finalizer path, managed
            ' objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base cleanup still runs if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
