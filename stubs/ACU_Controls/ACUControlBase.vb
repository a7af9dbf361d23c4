' Stand-in for the common part of the ACU_Controls user controls (the maker's control library, not served by any
' registry): written from how src/ uses the controls. Each control of the library inherits it.
Namespace ACU_Controls

    ''' <summary>
    ''' What every ACU control shares: its name and tooltip, the live-view state, the "user changed a setting" flag and
    ''' event, and the expand button that shows or hides the control's details.
    ''' </summary>
    Public Class ACUControlBase
        Inherits UserControl

        ''' <summary>Raised when the user changes a setting; src/ marks the form's title with an asterisk.</summary>
        Public Event evt_UserChangedControlSettings(ByVal frmForm As Form, ByVal bShowIt As Boolean)

        Protected ReadOnly lbl_ControlName As New Label With {.AutoSize = True, .Dock = DockStyle.Top}
        Protected ReadOnly chk_ExpandControl As New CheckBox With {.Appearance = Appearance.Button, .Text = "+", .Width = 20, .Height = 20}
        Private ReadOnly ttToolTip As New ToolTip
        Private sToolTip As String = ""
        Private bExpanded As Boolean = True

        Public Property pbUserChangedControlSettings As Boolean
        Public Property pbDetectUserChangedControlSettingsEnabled As Boolean = True
        Public Property pbLiveViewEnabled As Boolean
        Public Property piControlFrameColorForLiveView As Integer
        Public Property piControlSizeWidthWhenControlExpanded As Integer = 130
        Public Property piExpandControlButtonSizeWidthWhenControlNOTExpanded As Integer = 130

        Public Sub New()
            Controls.Add(lbl_ControlName)
            AddHandler chk_ExpandControl.CheckedChanged, Sub() pbchk_ExpandControl = chk_ExpandControl.Checked
        End Sub

        Public Property psControlName As String
            Get
                Return lbl_ControlName.Text
            End Get
            Set(value As String)
                lbl_ControlName.Text = value
            End Set
        End Property

        Public Property psToolTip As String
            Get
                Return sToolTip
            End Get
            Set(value As String)
                sToolTip = If(value, "")
                ttToolTip.SetToolTip(Me, sToolTip)
                ttToolTip.SetToolTip(lbl_ControlName, sToolTip)
            End Set
        End Property

        ''' <summary>Expanded shows the whole control; collapsed shrinks it to the width of its expand button.</summary>
        Public Property pbchk_ExpandControl As Boolean
            Get
                Return bExpanded
            End Get
            Set(value As Boolean)
                bExpanded = value
                If chk_ExpandControl.Checked <> value Then chk_ExpandControl.Checked = value
                chk_ExpandControl_DoWork()
            End Set
        End Property

        Public Sub chk_ExpandControl_DoWork()
            chk_ExpandControl.Text = If(bExpanded, "-", "+")
            Width = If(bExpanded, piControlSizeWidthWhenControlExpanded, piExpandControlButtonSizeWidthWhenControlNOTExpanded)
        End Sub

        ''' <summary>Back colour of the input fields once their content is taken as unchanged.</summary>
        Public Sub ChangeAllFieldBackColorsToUnchangedFieldContent()
            pbUserChangedControlSettings = False
            For Each ctrl As Control In Controls
                If TypeOf ctrl Is TextBox OrElse TypeOf ctrl Is ComboBox Then ctrl.BackColor = SystemColors.Window
            Next
        End Sub

        ''' <summary>Called by a control when the user changed one of its settings.</summary>
        Protected Sub OnUserChangedControlSettings()
            If Not pbDetectUserChangedControlSettingsEnabled Then Return
            pbUserChangedControlSettings = True
            RaiseEvent evt_UserChangedControlSettings(FindForm(), True)
        End Sub

    End Class

End Namespace
