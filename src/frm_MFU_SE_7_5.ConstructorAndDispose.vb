' Builds the form's designer controls on construction, frees the designer component container
' before base disposal, and holds per-form counters plus a shared change handler.
Imports System.ComponentModel
Imports NationalInstruments

Namespace Power_Config_Advanced
Partial Class frm_MFU_SE_7_5
    Inherits System.Windows.Forms.Form

    ' For convenience use events
    Private WithEvents frm_ConvenientDACSetting_evts As New frm_ConvenientDACSetting

    ''' <summary>
    ''' The lambda captures Me, so the shared module routine gets this form instance along with each
    ''' control's sender and event args.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender, e) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)


    Dim iTimerExtensionCounter As Integer = 10

    Dim iMFUCommandNOPTimer As Integer = 0


    Dim bFormCompletelyLoaded As Boolean = False
    Dim iUSIRescanTimer As Integer = 0
    Dim iMuxControlDACx_Previous As Integer() = New Integer(3) {-1, -1, -1, -1}

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
