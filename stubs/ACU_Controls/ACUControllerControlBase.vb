' Stand-in helper for the controller and limit controls of the ACU_Controls library (the maker's control library, not
' served by any registry): the part that PIControllerControl, ComparatorControl, MinMaxControl, SlopeLimiterControl and
' the other controller stand-ins share. It lays out their edit fields, tells a user's edit from a value the forms set,
' and converts values to the FSP hex fields that the module decoders in src/ read back.
Imports System.Globalization

Namespace ACU_Controls

    ''' <summary>
    ''' Common part of the controller stand-ins: rows of captioned edit fields under the control name, the expand
    ''' button that shows or hides them, the live-view value, and the FSP value conversions.
    ''' </summary>
    Public Class ACUControllerControlBase
        Inherits ACUControlBase

#Region "Constants"
        ''' <summary>Volts per step of a 32-bit analog value (the program's 32-bit scale: 2^31 steps are 11 V).</summary>
        Protected Const cdVoltPerStep As Double = 5.122274161577754E-09
        ''' <summary>Fraction steps of a gain (P, I and coefficient fields carry 20 fractional bits).</summary>
        Protected Const cdGainSteps As Double = 1048576
        Private Const ciHeaderHeight As Integer = 25
        Private Const ciRowHeight As Integer = 22
        Private Const ciCaptionWidth As Integer = 118
        Private Const ciFieldWidth As Integer = 70
        Private Shared ReadOnly colChangedField As Color = Color.Orange
#End Region

#Region "Fields"
        Private ReadOnly lstRows As New List(Of Control())
        Private ReadOnly hsHiddenRows As New HashSet(Of Control())
        Private ReadOnly lbl_LiveValue As New Label With {.AutoSize = True, .ForeColor = Color.Blue, .Visible = False}
        Private dValueToBeShownInLiveView As Double
        Private iExpandedHeight As Integer = ciHeaderHeight
        Private dMinVolt As Double = -11
        Private dMaxVolt As Double = 11
#End Region

        Public Sub New()
            chk_ExpandControl.Location = New Point(2, 2)
            Controls.Add(chk_ExpandControl)
            chk_ExpandControl.BringToFront()
            lbl_ControlName.Dock = DockStyle.None
            lbl_ControlName.Location = New Point(24, 5)
            lbl_LiveValue.Location = New Point(ciCaptionWidth + 4, 5)
            Controls.Add(lbl_LiveValue)
            BorderStyle = BorderStyle.FixedSingle
            piControlSizeWidthWhenControlExpanded = ciCaptionWidth + ciFieldWidth + 12
            AddHandler chk_ExpandControl.CheckedChanged, AddressOf ExpandControlChanged
        End Sub

#Region "Volt range"
        ''' <summary>Highest value the user may enter into an analog field.</summary>
        Public Property pdMaxVoltValue As Double
            Get
                Return dMaxVolt
            End Get
            Set(value As Double)
                dMaxVolt = value
            End Set
        End Property

        ''' <summary>Lowest value the user may enter into an analog field.</summary>
        Public Property pdMinVoltValue As Double
            Get
                Return dMinVolt
            End Get
            Set(value As Double)
                dMinVolt = value
            End Set
        End Property
#End Region

#Region "Expand and live view"
        ''' <summary>May the user expand the control at all (the expand button is enabled only then).</summary>
        Public Property pbExpandControlPossible As Boolean
            Get
                Return chk_ExpandControl.Enabled
            End Get
            Set(value As Boolean)
                chk_ExpandControl.Enabled = value
            End Set
        End Property

        ''' <summary>The module's live value of the control's output; shown beside the name while live view is on.</summary>
        Public Property pdValueToBeShownInLiveView As Double
            Get
                Return dValueToBeShownInLiveView
            End Get
            Set(value As Double)
                dValueToBeShownInLiveView = value
                lbl_LiveValue.Text = value.ToString("0.000", CultureInfo.InvariantCulture) & " V"
                lbl_LiveValue.Visible = pbLiveViewEnabled
            End Set
        End Property

        ''' <summary>
        ''' Refreshes the control after the forms set its live values: the live value beside the name and the frame
        ''' colour of live view (1 active, 2 inactive, 0 none), then the expand state as the common part does it.
        ''' </summary>
        Public Shadows Sub chk_ExpandControl_DoWork()
            MyBase.chk_ExpandControl_DoWork()
            lbl_LiveValue.Visible = pbLiveViewEnabled
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not pbLiveViewEnabled OrElse piControlFrameColorForLiveView = 0 Then Return
            Using penFrame As New Pen(If(piControlFrameColorForLiveView = 1, Color.LimeGreen, Color.LightCoral), 3)
                e.Graphics.DrawRectangle(penFrame, 1, 1, ClientSize.Width - 3, ClientSize.Height - 3)
            End Using
        End Sub

        Private Sub ExpandControlChanged(sender As Object, e As EventArgs)
            ApplyHeight()
            If pbchk_ExpandControl Then BringToFront()
        End Sub

        Private Sub ApplyHeight()
            Height = If(pbchk_ExpandControl, iExpandedHeight, ciHeaderHeight)
        End Sub
#End Region

#Region "Edit fields"
        ''' <summary>Adds a captioned number field; bAnalog limits it to the control's volt range.</summary>
        Protected Function AddNumberField(ByVal sCaption As String, ByVal sFormat As String, Optional ByVal bAnalog As Boolean = True) As NumberField
            Dim fld As New NumberField(Me, sFormat, bAnalog)
            fld.lbl = New Label With {.Text = sCaption, .AutoSize = False, .Width = ciCaptionWidth, .Height = ciRowHeight - 4}
            AddRow(fld.lbl, fld.tbo)
            Return fld
        End Function

        Protected Function AddFlagField(ByVal sCaption As String) As CheckBox
            Dim chk As New CheckBox With {.Text = sCaption, .AutoSize = False, .Width = ciCaptionWidth + ciFieldWidth, .Height = ciRowHeight - 2}
            AddHandler chk.CheckedChanged, Sub() If Not bSettingFromCode Then OnUserChangedControlSettings()
            AddRow(chk)
            Return chk
        End Function

        Protected Function AddChoiceField(ByVal sCaption As String, ByVal ParamArray sItems() As String) As ComboBox
            Dim cbo As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = ciFieldWidth}
            cbo.Items.AddRange(sItems)
            AddHandler cbo.SelectedIndexChanged, Sub()
                                                     If bSettingFromCode Then Return
                                                     cbo.BackColor = colChangedField
                                                     OnUserChangedControlSettings()
                                                 End Sub
            AddRow(New Label With {.Text = sCaption, .AutoSize = False, .Width = ciCaptionWidth, .Height = ciRowHeight - 4}, cbo)
            Return cbo
        End Function

        Private Sub AddRow(ByVal ParamArray ctrls() As Control)
            lstRows.Add(ctrls)
            For Each ctrl As Control In ctrls
                Controls.Add(ctrl)
            Next
            RelayoutRows()
        End Sub

        ''' <summary>Shows or hides a row (a field and its caption) and stacks the visible rows again.</summary>
        Protected Sub ShowRow(ByVal ctrlInRow As Control, ByVal bVisible As Boolean)
            For Each row As Control() In lstRows
                If Array.IndexOf(row, ctrlInRow) >= 0 Then
                    If bVisible Then hsHiddenRows.Remove(row) Else hsHiddenRows.Add(row)
                    For Each ctrl As Control In row
                        ctrl.Visible = bVisible
                    Next
                End If
            Next
            RelayoutRows()
        End Sub

        Protected Sub ShowRow(ByVal fld As NumberField, ByVal bVisible As Boolean)
            ShowRow(fld.tbo, bVisible)
        End Sub

        Protected Function IsRowShown(ByVal ctrlInRow As Control) As Boolean
            For Each row As Control() In lstRows
                If Array.IndexOf(row, ctrlInRow) >= 0 Then Return Not hsHiddenRows.Contains(row)
            Next
            Return False
        End Function

        Private Sub RelayoutRows()
            Dim iTop As Integer = ciHeaderHeight
            For Each row As Control() In lstRows
                If hsHiddenRows.Contains(row) Then Continue For
                Dim iLeft As Integer = 4
                For Each ctrl As Control In row
                    ctrl.Location = New Point(iLeft, iTop)
                    iLeft += ctrl.Width + 2
                Next
                iTop += ciRowHeight
            Next
            iExpandedHeight = iTop + 4
            If pbchk_ExpandControl AndAlso chk_ExpandControl.Checked Then ApplyHeight()
        End Sub

        ''' <summary>True while the forms (not the user) set a value, so that no change is reported.</summary>
        Protected bSettingFromCode As Boolean

        Protected Sub SetFlag(ByVal chk As CheckBox, ByVal bValue As Boolean)
            bSettingFromCode = True
            chk.Checked = bValue
            bSettingFromCode = False
        End Sub

        Protected Sub SetChoice(ByVal cbo As ComboBox, ByVal iIndex As Integer)
            bSettingFromCode = True
            If iIndex < -1 OrElse iIndex >= cbo.Items.Count Then iIndex = -1
            cbo.SelectedIndex = iIndex
            bSettingFromCode = False
        End Sub

        Friend Sub FieldChangedByUser()
            OnUserChangedControlSettings()
        End Sub

        ''' <summary>A number the control holds, shown in a text box for the user to edit.</summary>
        Protected Class NumberField
            Friend ReadOnly tbo As New TextBox With {.Width = ciFieldWidth, .TextAlign = HorizontalAlignment.Right}
            Friend lbl As Label
            Private ReadOnly ctrlOwner As ACUControllerControlBase
            Private ReadOnly sFormat As String
            Private ReadOnly bAnalog As Boolean
            Private dValue As Double
            ''' <summary>Limits of a field that is not analog (gains, times, counts).</summary>
            Friend dMin As Double = Double.MinValue
            Friend dMax As Double = Double.MaxValue

            Friend Sub New(ByVal owner As ACUControllerControlBase, ByVal sFormatOfValue As String, ByVal bIsAnalog As Boolean)
                ctrlOwner = owner
                sFormat = sFormatOfValue
                bAnalog = bIsAnalog
                tbo.Text = Show(0)
                AddHandler tbo.Validated, AddressOf TakeUserInput
                AddHandler tbo.KeyDown, Sub(s As Object, e As KeyEventArgs) If e.KeyCode = Keys.Enter Then TakeUserInput(s, e)
            End Sub

            Friend Property Value As Double
                Get
                    Return dValue
                End Get
                Set(value As Double)
                    dValue = value
                    tbo.Text = Show(value)
                End Set
            End Property

            Private Function Show(ByVal d As Double) As String
                Return d.ToString(sFormat, CultureInfo.InvariantCulture)
            End Function

            Private Sub TakeUserInput(sender As Object, e As EventArgs)
                Dim dInput As Double
                If Not Double.TryParse(tbo.Text.Trim.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, dInput) Then
                    tbo.Text = Show(dValue)
                    Return
                End If
                Dim dLow As Double = If(bAnalog, ctrlOwner.dMinVolt, dMin)
                Dim dHigh As Double = If(bAnalog, ctrlOwner.dMaxVolt, dMax)
                dInput = Math.Max(dLow, Math.Min(dHigh, dInput))
                ' The shown text is what the control holds, so a value is taken as the format rounds it.
                dInput = Double.Parse(Show(dInput), CultureInfo.InvariantCulture)
                tbo.Text = Show(dInput)
                If dInput = dValue Then Return
                dValue = dInput
                tbo.BackColor = colChangedField
                ctrlOwner.FieldChangedByUser()
            End Sub
        End Class
#End Region

#Region "FSP value conversion"
        ''' <summary>An analog value as the 24-bit field the module reads (upper 24 bits of the 32-bit scale).</summary>
        Protected Shared Function f_sAnalog24Bits(ByVal dVolt As Double) As String
            Return f_sSignedHex(Math.Round(dVolt / (cdVoltPerStep * 256)), 6)
        End Function

        ''' <summary>An analog value as the 16-bit field the module reads (upper 16 bits of the 32-bit scale).</summary>
        Protected Shared Function f_sAnalog16Bits(ByVal dVolt As Double) As String
            Return f_sSignedHex(Math.Round(dVolt / (cdVoltPerStep * 65536)), 4)
        End Function

        ''' <summary>A gain with 20 fractional bits as 8 hex digits (100000 hex is 1.0).</summary>
        Protected Shared Function f_sGain32Bits(ByVal dGain As Double) As String
            Return f_sSignedHex(Math.Round(dGain * cdGainSteps), 8)
        End Function

        ''' <summary>A count as iNibbles hex digits, held to what fits (negative counts as 0).</summary>
        Protected Shared Function f_sUnsignedHex(ByVal dCount As Double, ByVal iNibbles As Integer) As String
            Dim dMaxCount As Double = 16 ^ iNibbles - 1
            Dim lCount As Long = CLng(Math.Max(0, Math.Min(dMaxCount, Math.Round(dCount))))
            Return lCount.ToString("X" & iNibbles)
        End Function

        ''' <summary>A signed count in two's complement of iNibbles hex digits, held to the range that fits.</summary>
        Private Shared Function f_sSignedHex(ByVal dCount As Double, ByVal iNibbles As Integer) As String
            Dim lHalf As Long = CLng(1) << (iNibbles * 4 - 1)
            Dim lCount As Long = CLng(Math.Max(-lHalf, Math.Min(lHalf - 1, dCount)))
            Return (lCount And ((lHalf << 1) - 1)).ToString("X" & iNibbles)
        End Function
#End Region

    End Class

End Namespace
