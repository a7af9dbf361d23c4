' Stand-in for ACU_Controls.DifferenceMultiplierControl (the maker's control library, not served by any registry),
' written from how src/ uses it: the factor by which a controller's deviation is multiplied for diagnosis on the DACs
' or the internal scope, with the live value of the multiplied deviation. The forms send the factor as four hex digits
' (f_sMultiplierAsHexValue) and the module decoders write those four digits back as piMultiplierSelectedValue.
Namespace ACU_Controls

    Public Class DifferenceMultiplierControl
        Inherits ACUControllerControlBase

        ''' <summary>The factors offered: powers of two from 1 to 32768, the range of four hex digits.</summary>
        Private Shared ReadOnly iMultipliers() As Integer = {1, 2, 4, 8, 16, 32, 64, 128, 256, 512, 1024, 2048, 4096, 8192, 16384, 32768}
        Private ReadOnly cbo_Multiplier As ComboBox
        Private iMultiplierSelectedValue As Integer = 1

        Public Sub New()
            cbo_Multiplier = AddChoiceField("Multiplier", Array.ConvertAll(iMultipliers, Function(i) "x " & i.ToString()))
            SetChoice(cbo_Multiplier, 0)
            AddHandler cbo_Multiplier.SelectedIndexChanged, Sub()
                                                                If cbo_Multiplier.SelectedIndex >= 0 Then iMultiplierSelectedValue = iMultipliers(cbo_Multiplier.SelectedIndex)
                                                            End Sub
        End Sub

#Region "Properties"
        Public Property piMultiplierSelectedIndex As Integer
            Get
                Return cbo_Multiplier.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_Multiplier, value)
            End Set
        End Property

        ''' <summary>The factor itself; a factor the list does not offer is kept and sent as it is.</summary>
        Public Property piMultiplierSelectedValue As Integer
            Get
                Return iMultiplierSelectedValue
            End Get
            Set(value As Integer)
                SetChoice(cbo_Multiplier, Array.IndexOf(iMultipliers, value))
                iMultiplierSelectedValue = value
            End Set
        End Property
#End Region

        Public Function f_sMultiplierAsHexValue() As String
            Return f_sUnsignedHex(piMultiplierSelectedValue, 4)
        End Function

    End Class

End Namespace
