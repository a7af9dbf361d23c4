' Stand-in for ACU_Controls.BitControl of the maker's control library (not served by any registry): written from how
' src/ uses it. Four check boxes for the four bits of a nibble (e.g. the IO bits of an IC-Haus port).
Namespace ACU_Controls

    ''' <summary>Four bit check boxes, bit 3 on the left; the nibble is their value 0 to 15.</summary>
    Public Class BitControl
        Inherits ACUControlBase

        ''' <summary>Raised when the user ticks or clears a bit.</summary>
        Public Event ControlChanged(ByVal sender As Object, ByVal e As EventArgs)

        Private ReadOnly chk_Bit(3) As CheckBox
        Private bUserEnable As Boolean = True

        Public Sub New()
            lbl_ControlName.Visible = False
            For iBit As Integer = 3 To 0 Step -1
                chk_Bit(iBit) = New CheckBox With {.AutoSize = False, .Width = 18, .Height = 18,
                                                    .Location = New Point((3 - iBit) * 20, 1), .Tag = iBit}
                AddHandler chk_Bit(iBit).Click, AddressOf chk_Bit_Click
                Controls.Add(chk_Bit(iBit))
            Next
        End Sub

        ''' <summary>Value of the four bits.</summary>
        Public Property piNibbleValue As Integer
            Get
                Dim iValue As Integer = 0
                For iBit As Integer = 0 To 3
                    If chk_Bit(iBit).Checked Then iValue = iValue Or (1 << iBit)
                Next
                Return iValue
            End Get
            Set(value As Integer)
                For iBit As Integer = 0 To 3
                    chk_Bit(iBit).Checked = ((value >> iBit) And 1) = 1
                Next
            End Set
        End Property

        ''' <summary>Whether the user may change the bits.</summary>
        Public Property pbUserEnable As Boolean
            Get
                Return bUserEnable
            End Get
            Set(value As Boolean)
                bUserEnable = value
                For Each chk As CheckBox In chk_Bit
                    chk.Enabled = value
                Next
            End Set
        End Property

        Private Sub chk_Bit_Click(sender As Object, e As EventArgs)
            OnUserChangedControlSettings()
            RaiseEvent ControlChanged(Me, EventArgs.Empty)
        End Sub

    End Class

End Namespace
