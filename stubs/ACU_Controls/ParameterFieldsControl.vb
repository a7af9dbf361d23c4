' Stand-in for the part that the parameter controls of the ACU_Controls library (the maker's control library, not
' served by any registry) share: the water, PWM, ZFC and set-value controls each show their values in rows of
' labelled fields under their name, mark what the user changed and report it through
' evt_UserChangedControlSettings, fold to their header when not expanded, and show the live value and frame colour
' in live view.
Namespace ACU_Controls

    ''' <summary>
    ''' A control of labelled parameter fields: numbers in text boxes, choices in combo boxes, switches in check
    ''' boxes. Values set by code are shown as unchanged; values the user types are checked against their limits,
    ''' taken and marked orange.
    ''' </summary>
    Public MustInherit Class ParameterFieldsControl
        Inherits ACUControlBase

#Region "Declarations"
        Private Const ciHeaderHeight As Integer = 25
        Private Const ciRowHeight As Integer = 23
        Private Const ciEditorWidth As Integer = 80

        Private iNextRowTop As Integer = ciHeaderHeight
        Private iSettingByCode As Integer
        Private bExpandControlPossible As Boolean = True

        Private ReadOnly dicNumbers As New Dictionary(Of TextBox, Double)
        Private ReadOnly dicMinimum As New Dictionary(Of TextBox, Func(Of Double))
        Private ReadOnly dicMaximum As New Dictionary(Of TextBox, Func(Of Double))
        Private ReadOnly dicLabels As New Dictionary(Of Control, Label)
        Private ReadOnly lbl_LiveValue As New Label With {.AutoSize = True, .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

        ''' <summary>Back colour of a field whose content the user changed.</summary>
        Protected Shared ReadOnly cColorChangedField As Color = Color.Orange
        ''' <summary>Back colour of a number the user typed that can't be taken.</summary>
        Protected Shared ReadOnly cColorInvalidField As Color = Color.LightCoral
#End Region

#Region "Constructor"
        Protected Sub New()
            MyBase.New()
            piControlSizeWidthWhenControlExpanded = 230
            piExpandControlButtonSizeWidthWhenControlNOTExpanded = 180
            lbl_ControlName.Padding = New Padding(24, 5, 0, 0)
            chk_ExpandControl.Location = New Point(2, 2)
            Controls.Add(chk_ExpandControl)
            chk_ExpandControl.BringToFront()
            lbl_LiveValue.Location = New Point(piControlSizeWidthWhenControlExpanded - 80, 5)
            Controls.Add(lbl_LiveValue)
            lbl_LiveValue.BringToFront()
            AddHandler chk_ExpandControl.CheckedChanged, Sub() ShowExpandState()
            ' The control starts folded to its header.
            MyBase.pbchk_ExpandControl = False
            Height = ciHeaderHeight
        End Sub
#End Region

#Region "Expand and live view"
        ''' <summary>False keeps the control folded to its header and hides its expand button.</summary>
        Public Property pbExpandControlPossible As Boolean
            Get
                Return bExpandControlPossible
            End Get
            Set(value As Boolean)
                bExpandControlPossible = value
                chk_ExpandControl.Visible = value
                If Not value Then pbchk_ExpandControl = False
            End Set
        End Property

        Public Shadows Property pbchk_ExpandControl As Boolean
            Get
                Return MyBase.pbchk_ExpandControl
            End Get
            Set(value As Boolean)
                MyBase.pbchk_ExpandControl = value AndAlso bExpandControlPossible
                ShowExpandState()
            End Set
        End Property

        ''' <summary>Shows the control expanded or folded, with its current live value and frame colour.</summary>
        Public Shadows Sub chk_ExpandControl_DoWork()
            MyBase.chk_ExpandControl_DoWork()
            ShowExpandState()
        End Sub

        Private Sub ShowExpandState()
            Height = If(MyBase.pbchk_ExpandControl, iNextRowTop + 4, ciHeaderHeight)
            lbl_LiveValue.Visible = pbLiveViewEnabled
            lbl_LiveValue.Text = If(pbLiveViewEnabled, f_sLiveViewText(), "")
            Invalidate()
        End Sub

        ''' <summary>The text shown in the header in live view; controls without a live value show none.</summary>
        Protected Overridable Function f_sLiveViewText() As String
            Return ""
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If pbLiveViewEnabled Then
                Using penFrame As New Pen(ControlsLiveView.f_cFrameColor(piControlFrameColorForLiveView), 2)
                    e.Graphics.DrawRectangle(penFrame, 1, 1, Width - 2, Height - 2)
                End Using
            End If
        End Sub
#End Region

#Region "Fields"
        ''' <summary>Adds a row with a label and a text box for a number between the given limits.</summary>
        Protected Function AddNumberField(ByVal sLabelText As String, ByVal fMinimum As Func(Of Double), ByVal fMaximum As Func(Of Double)) As TextBox
            Dim tbo As New TextBox With {.TextAlign = HorizontalAlignment.Right}
            AddRow(sLabelText, tbo)
            dicNumbers(tbo) = 0
            dicMinimum(tbo) = fMinimum
            dicMaximum(tbo) = fMaximum
            SetNumber(tbo, 0)
            AddHandler tbo.TextChanged, AddressOf NumberField_TextChanged
            Return tbo
        End Function

        ''' <summary>Adds a row with a label and a selection list of the given items.</summary>
        Protected Function AddChoiceField(ByVal sLabelText As String, ByVal ParamArray asItems() As String) As ComboBox
            Dim cbo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
            cbo.Items.AddRange(asItems)
            AddRow(sLabelText, cbo)
            If cbo.Items.Count > 0 Then cbo.SelectedIndex = 0
            AddHandler cbo.SelectedIndexChanged, AddressOf Field_UserChanged
            Return cbo
        End Function

        ''' <summary>Adds a row with a check box.</summary>
        Protected Function AddSwitchField(ByVal sText As String) As CheckBox
            Dim chk As New CheckBox With {.Text = sText, .AutoSize = True, .Location = New Point(4, iNextRowTop + 2)}
            Controls.Add(chk)
            iNextRowTop += ciRowHeight
            AddHandler chk.CheckedChanged, AddressOf Field_UserChanged
            Return chk
        End Function

        Private Sub AddRow(ByVal sLabelText As String, ByVal ctrlEditor As Control)
            Dim iWidth As Integer = piControlSizeWidthWhenControlExpanded
            Dim lbl As New Label With {.Text = sLabelText, .AutoEllipsis = True, .Location = New Point(4, iNextRowTop + 3),
                                       .Size = New Size(iWidth - ciEditorWidth - 10, ciRowHeight - 4)}
            ctrlEditor.Location = New Point(iWidth - ciEditorWidth - 4, iNextRowTop)
            ctrlEditor.Width = ciEditorWidth
            Controls.Add(lbl)
            Controls.Add(ctrlEditor)
            dicLabels(ctrlEditor) = lbl
            iNextRowTop += ciRowHeight
        End Sub

        ''' <summary>The label in front of a field (for the label texts the forms set).</summary>
        Protected Function FieldLabel(ByVal ctrlEditor As Control) As Label
            Return dicLabels(ctrlEditor)
        End Function

        ''' <summary>Shows or hides a field together with its label.</summary>
        Protected Sub ShowField(ByVal ctrlEditor As Control, ByVal bVisible As Boolean)
            ctrlEditor.Visible = bVisible
            If dicLabels.ContainsKey(ctrlEditor) Then dicLabels(ctrlEditor).Visible = bVisible
        End Sub

        Protected Function GetNumber(ByVal tbo As TextBox) As Double
            Return dicNumbers(tbo)
        End Function

        ''' <summary>Takes a value from code and shows it as unchanged content.</summary>
        Protected Sub SetNumber(ByVal tbo As TextBox, ByVal dValue As Double)
            dicNumbers(tbo) = dValue
            iSettingByCode += 1
            Try
                tbo.Text = dValue.ToString("G10")
                tbo.BackColor = SystemColors.Window
            Finally
                iSettingByCode -= 1
            End Try
        End Sub

        ''' <summary>Selects an index from code; an index the list doesn't hold selects nothing.</summary>
        Protected Sub SetChoice(ByVal cbo As ComboBox, ByVal iIndex As Integer)
            iSettingByCode += 1
            Try
                cbo.SelectedIndex = If(iIndex >= 0 AndAlso iIndex < cbo.Items.Count, iIndex, -1)
            Finally
                iSettingByCode -= 1
            End Try
        End Sub

        ''' <summary>Selects the item with the given text from code.</summary>
        Protected Sub SetChoiceItem(ByVal cbo As ComboBox, ByVal sItem As String)
            SetChoice(cbo, cbo.Items.IndexOf(sItem))
        End Sub

        ''' <summary>The selected item as text; nothing selected gives an empty text.</summary>
        Protected Shared Function GetChoiceItem(ByVal cbo As ComboBox) As String
            Return If(cbo.SelectedItem Is Nothing, "", cbo.SelectedItem.ToString())
        End Function

        Protected Sub SetSwitch(ByVal chk As CheckBox, ByVal bValue As Boolean)
            iSettingByCode += 1
            Try
                chk.Checked = bValue
            Finally
                iSettingByCode -= 1
            End Try
        End Sub

        Private Sub NumberField_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If iSettingByCode > 0 Then Return
            Dim tbo As TextBox = DirectCast(sender, TextBox)
            Dim dValue As Double
            If f_bTryParseDouble(tbo.Text, dValue) AndAlso dValue >= dicMinimum(tbo)() AndAlso dValue <= dicMaximum(tbo)() Then
                dicNumbers(tbo) = dValue
                tbo.BackColor = cColorChangedField
                OnUserChangedControlSettings()
                OnFieldChangedByUser()
            Else
                tbo.BackColor = cColorInvalidField
            End If
        End Sub

        Private Sub Field_UserChanged(ByVal sender As Object, ByVal e As EventArgs)
            If iSettingByCode > 0 Then Return
            If TypeOf sender Is ComboBox Then DirectCast(sender, Control).BackColor = cColorChangedField
            OnUserChangedControlSettings()
            OnFieldChangedByUser()
        End Sub

        ''' <summary>Called after each change the user makes to a field.</summary>
        Protected Overridable Sub OnFieldChangedByUser()
        End Sub
#End Region

    End Class

End Namespace
