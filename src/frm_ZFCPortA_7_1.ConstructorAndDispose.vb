' Builds the form's designer controls on construction, releases its component container on
' disposal, and keeps a shared change handler that passes the sender, arguments and this form to a
' module routine.
Namespace Power_Config_Advanced
 Partial Friend Class frm_ZFCPortA_7_1
     Inherits System.Windows.Forms.Form
     Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
     Implements IInterlockNotPending
     Implements IInterlockNotMemorized
     Implements Iplst_AllInterlockTexts
     Implements IpsModuleName
     Implements Ichk_AddConfigurationToParameters
     Implements ISendModuleConfiguration

     Public Sub New()
         InitializeComponent()
     End Sub

     'Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
     <System.Diagnostics.DebuggerNonUserCode()> _
     Protected Overrides Sub Dispose(ByVal disposing As Boolean)
         Try
             ' Managed components are released only on explicit disposal, and components stays
             ' Nothing when the designer added none.
             If disposing AndAlso components IsNot Nothing Then
                 components.Dispose()
             End If
         Finally
             ' This sits in Finally so the base form is still cleaned up if releasing the
             ' components throws.
             MyBase.Dispose(disposing)
         End Try
     End Sub

     'Wird vom Windows Form-Designer benötigt.

#Region "Standard Child Form Handlers"
     'Standard handlers for a child form 
     Dim _handler As New System.EventHandler(Sub(sender As Object, e As System.EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me))
     ''' <summary>
     ''' Both flags start False and nothing in this class sets them.
     ''' </summary>
     Dim bFormCompletelyLoaded As Boolean = False
     Dim bFormClickedForTheFirstTime As Boolean = False

#End Region

 End Class
End Namespace
