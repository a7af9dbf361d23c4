' Stand-in for ACU_Controls.MinMaxControl (the maker's control library, not served by any registry), written from how
' src/ uses it: the upper and lower limit of an adder or other output, with the live value of that output. The forms
' send the limits as FSPxxx_MinMaxValue_24Bits; the module decoders read the upper limit first, then the lower one.
Namespace ACU_Controls

    Public Class MinMaxControl
        Inherits ACUControllerControlBase

        Private ReadOnly fld_UoMax As NumberField
        Private ReadOnly fld_UoMin As NumberField

        Public Sub New()
            fld_UoMax = AddNumberField("Max. value [V]", "0.000")
            fld_UoMin = AddNumberField("Min. value [V]", "0.000")
        End Sub

#Region "Properties"
        Public Property pdUoMaxValue As Double
            Get
                Return fld_UoMax.Value
            End Get
            Set(value As Double)
                fld_UoMax.Value = value
            End Set
        End Property

        Public Property pdUoMinValue As Double
            Get
                Return fld_UoMin.Value
            End Get
            Set(value As Double)
                fld_UoMin.Value = value
            End Set
        End Property

        Public Property psMaxValueLabelText As String
            Get
                Return fld_UoMax.lbl.Text
            End Get
            Set(value As String)
                fld_UoMax.lbl.Text = value
            End Set
        End Property

        Public Property psMinValueLabelText As String
            Get
                Return fld_UoMin.lbl.Text
            End Get
            Set(value As String)
                fld_UoMin.lbl.Text = value
            End Set
        End Property
#End Region

        ''' <summary>Upper limit, then lower limit, 24 bits each.</summary>
        Public Function f_sFSPxxx_MinMaxValue_24Bits() As String
            Return f_sAnalog24Bits(pdUoMaxValue) & f_sAnalog24Bits(pdUoMinValue)
        End Function

    End Class

End Namespace
