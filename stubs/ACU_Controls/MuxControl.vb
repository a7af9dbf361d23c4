' Stand-in for ACU_Controls.MuxControl of the maker's control library (not served by any registry): written from how
' src/ uses it. A multiplexer selection: a list of sources, an "inverted output" check box and an expand button.
' The forms fill the list, read the selection as hex digit for the FSP data they send and write decoded module values
' back into the selection, the invert box and the live view value.
Namespace ACU_Controls

    ''' <summary>
    ''' Selection list with an invert check box. Collapsed, only the expand button shows, carrying the control's name
    ''' (or a text the caller sets); expanded, the list and the invert box show beside a narrow button.
    ''' </summary>
    Public Class MuxControl
        Inherits ACUControlBase

#Region "Events"
        ''' <summary>Raised whenever the selected index or the invert check box changes.</summary>
        Public Event evt_MuxControlSelectedIndexORInvertCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region "Fields"
        Private Const ciExpandButtonWidthWhenExpanded As Integer = 20
        Private Shared ReadOnly cColorBackChanged As Color = Color.Yellow

        Private ReadOnly cbo_Mux As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly chk_InvertedOutput As New CheckBox With {.Text = "Inv", .AutoSize = True}
        Private ReadOnly ttLiveView As New ToolTip

        Private bExpandControlButtonVisible As Boolean = True
        Private bInvertedOutputCheckBoxVisible As Boolean = True
        Private bUseUserDefindedMarking As Boolean
        Private sUserDefindedMarking As String = ""
        Private dValueToBeShownInLiveView As Double
#End Region

        Public Sub New()
            lbl_ControlName.Visible = False
            Height = 25
            Controls.Add(chk_ExpandControl)
            Controls.Add(cbo_Mux)
            Controls.Add(chk_InvertedOutput)
            chk_ExpandControl.Checked = pbchk_ExpandControl
            AddHandler chk_ExpandControl.CheckedChanged, Sub() LayoutMux()
            AddHandler cbo_Mux.SelectedIndexChanged, AddressOf cbo_Mux_SelectedIndexChanged
            AddHandler cbo_Mux.SelectionChangeCommitted, AddressOf UserChangedSelection
            AddHandler chk_InvertedOutput.CheckedChanged, AddressOf chk_InvertedOutput_CheckedChanged
            AddHandler chk_InvertedOutput.Click, AddressOf UserChangedSelection
            LayoutMux()
        End Sub

#Region "Properties"
        ''' <summary>The list's items; the forms clear and fill it. An item's index is the value sent to the module.</summary>
        Public ReadOnly Property pcboMuxItems As ComboBox.ObjectCollection
            Get
                Return cbo_Mux.Items
            End Get
        End Property

        ''' <summary>Selected index; -1 for none. A decoded module value outside the list selects nothing.</summary>
        Public Property piMuxSelectedIndex As Integer
            Get
                Return cbo_Mux.SelectedIndex
            End Get
            Set(value As Integer)
                If value < -1 OrElse value >= cbo_Mux.Items.Count Then value = -1
                cbo_Mux.SelectedIndex = value
            End Set
        End Property

        ''' <summary>Text of the selected item; Nothing when none. Setting it selects the item of that text.</summary>
        Public Property psMuxSelectedItem As String
            Get
                If cbo_Mux.SelectedIndex < 0 Then Return Nothing
                Return CStr(cbo_Mux.SelectedItem)
            End Get
            Set(value As String)
                If value Is Nothing Then
                    cbo_Mux.SelectedIndex = -1
                Else
                    cbo_Mux.SelectedIndex = cbo_Mux.FindStringExact(value)
                End If
            End Set
        End Property

        Public Property pbInvertedOutput As Boolean
            Get
                Return chk_InvertedOutput.Checked
            End Get
            Set(value As Boolean)
                chk_InvertedOutput.Checked = value
            End Set
        End Property

        Public Property pbInvertedOutputCheckBoxVisible As Boolean
            Get
                Return bInvertedOutputCheckBoxVisible
            End Get
            Set(value As Boolean)
                bInvertedOutputCheckBoxVisible = value
                LayoutMux()
            End Set
        End Property

        ''' <summary>Without the expand button the control always shows its list.</summary>
        Public Property pbExpandControlButtonVisible As Boolean
            Get
                Return bExpandControlButtonVisible
            End Get
            Set(value As Boolean)
                bExpandControlButtonVisible = value
                LayoutMux()
            End Set
        End Property

        ''' <summary>Width of the expanded control.</summary>
        Public Property piControlLargeWidth As Integer
            Get
                Return piControlSizeWidthWhenControlExpanded
            End Get
            Set(value As Integer)
                piControlSizeWidthWhenControlExpanded = value
                LayoutMux()
            End Set
        End Property

        ''' <summary>True once the user changed the selection, until the fields are marked unchanged again.</summary>
        Public ReadOnly Property pbSomehowSelectionChanged As Boolean
            Get
                Return cbo_Mux.BackColor = cColorBackChanged
            End Get
        End Property

        ''' <summary>Text the collapsed expand button shows instead of the control's name.</summary>
        Public Property psUserDefindedMarkingForchk_ExpandControl_Text As String
            Get
                Return sUserDefindedMarking
            End Get
            Set(value As String)
                sUserDefindedMarking = If(value, "")
                LayoutMux()
            End Set
        End Property

        Public Property pbUseUserDefindedMarkingForchk_ExpandControl_Text As Boolean
            Get
                Return bUseUserDefindedMarking
            End Get
            Set(value As Boolean)
                bUseUserDefindedMarking = value
                LayoutMux()
            End Set
        End Property

        ''' <summary>Value of the selected source that the module reported; shown while live view is enabled.</summary>
        Public Property pdValueToBeShownInLiveView As Double
            Get
                Return dValueToBeShownInLiveView
            End Get
            Set(value As Double)
                dValueToBeShownInLiveView = value
                ShowLiveView()
            End Set
        End Property
#End Region

#Region "Functions"
        ''' <summary>The selected index as hex digit(s) for the FSP data; no selection sends index 0.</summary>
        Public Function f_sMuxSelectedIndexAsHexValue() As String
            Return Math.Max(cbo_Mux.SelectedIndex, 0).ToString("X")
        End Function

        ''' <summary>Same value as f_sMuxSelectedIndexAsHexValue; the callers add any padding themselves.</summary>
        Public Function f_sMuxSelectedIndexAsHexValueADV() As String
            Return f_sMuxSelectedIndexAsHexValue()
        End Function

        ''' <summary>Lays the control out for its expanded or collapsed state.</summary>
        Public Shadows Sub chk_ExpandControl_DoWork()
            MyBase.chk_ExpandControl_DoWork()
            LayoutMux()
        End Sub
#End Region

#Region "Private"
        Private Sub cbo_Mux_SelectedIndexChanged(sender As Object, e As EventArgs)
            ttLiveView.SetToolTip(cbo_Mux, If(psMuxSelectedItem, ""))
            RaiseEvent evt_MuxControlSelectedIndexORInvertCheckedChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub chk_InvertedOutput_CheckedChanged(sender As Object, e As EventArgs)
            RaiseEvent evt_MuxControlSelectedIndexORInvertCheckedChanged(Me, EventArgs.Empty)
        End Sub

        Private Sub UserChangedSelection(sender As Object, e As EventArgs)
            cbo_Mux.BackColor = cColorBackChanged
            OnUserChangedControlSettings()
        End Sub

        Private Sub ShowLiveView()
            Dim sText As String = psControlName
            If pbLiveViewEnabled Then sText &= ": " & dValueToBeShownInLiveView.ToString("0.000")
            ttLiveView.SetToolTip(chk_ExpandControl, sText)
            LayoutMux()
            Invalidate()
        End Sub

        Private Sub LayoutMux()
            If cbo_Mux Is Nothing Then Return
            Dim bShowList As Boolean = pbchk_ExpandControl OrElse Not bExpandControlButtonVisible
            Dim iLeft As Integer = 0
            chk_ExpandControl.Visible = bExpandControlButtonVisible
            chk_ExpandControl.Location = New Point(0, 2)
            If bShowList Then
                If Width <> piControlSizeWidthWhenControlExpanded AndAlso Not bExpandControlButtonVisible Then Width = piControlSizeWidthWhenControlExpanded
                If bExpandControlButtonVisible Then
                    chk_ExpandControl.Width = ciExpandButtonWidthWhenExpanded
                    chk_ExpandControl.Text = "-"
                    iLeft = ciExpandButtonWidthWhenExpanded + 2
                End If
            Else
                chk_ExpandControl.Width = Math.Max(piExpandControlButtonSizeWidthWhenControlNOTExpanded - 2, ciExpandButtonWidthWhenExpanded)
                chk_ExpandControl.Text = If(bUseUserDefindedMarking, sUserDefindedMarking, psControlName)
                If pbLiveViewEnabled Then chk_ExpandControl.Text &= ": " & dValueToBeShownInLiveView.ToString("0.000")
            End If
            chk_InvertedOutput.Visible = bShowList AndAlso bInvertedOutputCheckBoxVisible
            cbo_Mux.Visible = bShowList
            cbo_Mux.Location = New Point(iLeft, 2)
            cbo_Mux.Width = Math.Max(Width - iLeft - If(chk_InvertedOutput.Visible, chk_InvertedOutput.Width + 2, 0) - 2, 20)
            chk_InvertedOutput.Location = New Point(cbo_Mux.Right + 2, 4)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            LayoutMux()
        End Sub

        ''' <summary>While live view is enabled the control is framed in its live-view colour.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If pbLiveViewEnabled Then
                Using pen As New Pen(Color.FromArgb(piControlFrameColorForLiveView Or &HFF000000), 2)
                    e.Graphics.DrawRectangle(pen, 1, 1, Width - 2, Height - 2)
                End Using
            End If
        End Sub
#End Region

    End Class

End Namespace
