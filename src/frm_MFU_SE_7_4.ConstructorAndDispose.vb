Imports Power_Config_Advanced.mod_Functions

Namespace Power_Config_Advanced
Partial Friend Class frm_MFU_SE_7_4
  Inherits System.Windows.Forms.Form
  Implements ISendModuleConfiguration
  Implements Ichk_AddConfigurationToParameters

  'Required by the Windows Form Designer
  ''' <summary>
  ''' Held in a field so AddHandler and RemoveHandler get the same delegate instance; a new lambda
  ''' would not match when detached. Passes Me so the shared routine knows which form changed.
  ''' </summary>
  Dim _handler As EventHandler = Sub(sender As Object, e As EventArgs)
                                   mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                 End Sub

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
      ' In Finally so the base form is still disposed if disposing the components throws.
      MyBase.Dispose(disposing)
    End Try
  End Sub

End Class
End Namespace
