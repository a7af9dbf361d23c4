' Builds the form's controls on construction, releases the designer component container on
' disposal, and keeps one shared handler that passes any control's content or index change, with
' this form, to mod_Functions.
Option Strict On
Option Explicit On
Option Infer Off
Namespace Power_Config_Advanced
Partial Friend Class frm_ZFCPortA_7_2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Only an explicit Dispose call releases the container; during finalization disposing
            ' is False and managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            ' Placed in Finally so the base form is still released if the container's Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "Event Handlers - General & To Be Customized"

    ''' <summary>
    ''' Held in a field so one delegate instance is reused; a separately written identical lambda
    ''' would not match when detached with RemoveHandler.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

#End Region


#Region "Variables"
    Private bFormCompletelyLoaded As Boolean = False 'Indicates that all the initialization stuff, when form appears in UI has been completed
    Private bFormClickedForTheFirstTime As Boolean = False
#End Region

End Class


#Region "Interface Implementation Section"
Partial Class frm_ZFCPortA_7_2
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

End Class
#End Region


End Namespace
