' Stand-in for ACU_Controls.ValueControl of the maker's control library (not served by any registry): written from
' how src/ uses it. One voltage value between a lower and an upper limit: the user types it, the module's decoded value
' is written back into it, and the forms send it as 24-bit FSP data.
Namespace ACU_Controls

    ''' <summary>A value field limited to pdUoMinValue..pdUoMaxValue (volt, on the modules' 32-bit scale).</summary>
    Public Class ValueControl
        Inherits ACUControlBase

        ''' <summary>Volt per bit of the modules' 32-bit scale (+-11 V).</summary>
        Private Const cdVoltPerBit As Double = 5.122274161577754E-09
        Private Shared ReadOnly cColorBackChanged As Color = Color.Yellow

        Private ReadOnly tbo_Value As New TextBox With {.TextAlign = HorizontalAlignment.Right}
        Private dValue As Double
        Private dUoMinValue As Double = -11
        Private dUoMaxValue As Double = 11
        Private bDisplayValue As Boolean

        Public Sub New()
            lbl_ControlName.Dock = DockStyle.None
            lbl_ControlName.Location = New Point(0, 4)
            Controls.Add(tbo_Value)
            AddHandler tbo_Value.Validated, AddressOf tbo_Value_Validated
            ShowValue()
        End Sub

        ''' <summary>The value; the forms write the module's decoded value into it.</summary>
        Public Property pdExternalValue As Double
            Get
                Return dValue
            End Get
            Set(value As Double)
                dValue = value
                ShowValue()
            End Set
        End Property

        Public Property pdUoMinValue As Double
            Get
                Return dUoMinValue
            End Get
            Set(value As Double)
                dUoMinValue = value
            End Set
        End Property

        Public Property pdUoMaxValue As Double
            Get
                Return dUoMaxValue
            End Get
            Set(value As Double)
                dUoMaxValue = value
            End Set
        End Property

        ''' <summary>True shows the value only; the user can't change it.</summary>
        Public Property pbDisplayValue As Boolean
            Get
                Return bDisplayValue
            End Get
            Set(value As Boolean)
                bDisplayValue = value
                tbo_Value.ReadOnly = value
            End Set
        End Property

        ''' <summary>The value as FSP data: the upper 24 bits of the 32-bit scale, six hex digits.</summary>
        Public Function f_sFSPxxx_Value() As String
            Dim dLimited As Double = Math.Min(Math.Max(dValue, dUoMinValue), dUoMaxValue)
            Dim lSteps As Long = CLng(Math.Round(dLimited / cdVoltPerBit))
            lSteps = Math.Min(Math.Max(lSteps, Integer.MinValue), Integer.MaxValue)
            Return CInt(lSteps).ToString("X8").Substring(0, 6)
        End Function

        Private Sub ShowValue()
            tbo_Value.Text = dValue.ToString("0.000")
        End Sub

        Private Sub tbo_Value_Validated(sender As Object, e As EventArgs)
            Dim dEntered As Double
            If Double.TryParse(tbo_Value.Text.Replace(",", "."), Globalization.NumberStyles.Float,
                               Globalization.CultureInfo.InvariantCulture, dEntered) Then
                dEntered = Math.Min(Math.Max(dEntered, dUoMinValue), dUoMaxValue)
                If dEntered <> dValue Then
                    dValue = dEntered
                    tbo_Value.BackColor = cColorBackChanged
                    OnUserChangedControlSettings()
                End If
            End If
            ShowValue()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If tbo_Value Is Nothing Then Return
            Dim iLeft As Integer = Math.Min(lbl_ControlName.PreferredWidth + 2, Width \ 2)
            tbo_Value.Location = New Point(iLeft, 1)
            tbo_Value.Width = Math.Max(Width - iLeft - 1, 20)
        End Sub

    End Class

End Namespace
