' Bundles a control with a name, a tab page name, a form and an optional second control; the
' constructor fills every public field.
Namespace Power_Config_Advanced
Friend Class myControlDescription
    Public sControlName As String
    Public ctlControl As Control
    Public sTabPageName As String
    Public frmForm As Form
    Public ctlRef As Control

    Public Sub New(ByVal scControlName As String, ByVal ctlcControl As Control, ByVal scTabPageName As String, ByVal frmcForm As Form, Optional ByRef ctlcRef As Control = Nothing)
        Me.sControlName = scControlName
        Me.ctlControl = ctlcControl
        Me.sTabPageName = scTabPageName
        Me.frmForm = frmcForm
        ' Read once here, so later reassigning the caller's ByRef variable leaves this field
        ' unchanged; if omitted, it is Nothing.
        Me.ctlRef = ctlcRef
    End Sub
End Class
End Namespace
