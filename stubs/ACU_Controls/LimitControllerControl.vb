' Stand-in for ACU_Controls.LimitControllerControl (the maker's control library, not served by any registry), written
' from how src/ uses it: a P controller that limits an output, with its gain P1, its output limits and the positive
' threshold from which it acts. The forms send FSPxxx_Controller_P_Settings, _Limits and _ComparatorLimits from it.
Namespace ACU_Controls

    Public Class LimitControllerControl
        Inherits ACUControllerControlBase

        Private ReadOnly fld_P1 As NumberField
        Private ReadOnly fld_UoMax As NumberField
        Private ReadOnly fld_UoMin As NumberField
        Private ReadOnly fld_PosThreshold As NumberField

        Public Sub New()
            fld_P1 = AddNumberField("P1 gain", "0.000###", False)
            fld_P1.dMin = -2048
            fld_P1.dMax = 2047.999999
            fld_UoMax = AddNumberField("Uo max [V]", "0.000")
            fld_UoMin = AddNumberField("Uo min [V]", "0.000")
            fld_PosThreshold = AddNumberField("Pos. threshold [V]", "0.000")
        End Sub

#Region "Properties"
        Public Property pdP1Value As Double
            Get
                Return fld_P1.Value
            End Get
            Set(value As Double)
                fld_P1.Value = value
            End Set
        End Property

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

        Public Property pdPosThreshold As Double
            Get
                Return fld_PosThreshold.Value
            End Get
            Set(value As Double)
                fld_PosThreshold.Value = value
            End Set
        End Property
#End Region

#Region "FSP data"
        ''' <summary>P1 with 20 fractional bits (8 hex digits), as in the PI settings.</summary>
        Public Function f_sController_P_Settings() As String
            Return f_sGain32Bits(pdP1Value)
        End Function

        ''' <summary>Upper limit, then lower limit, 24 bits each.</summary>
        Public Function f_sControllerUoLimits() As String
            Return f_sAnalog24Bits(pdUoMaxValue) & f_sAnalog24Bits(pdUoMinValue)
        End Function

        ''' <summary>The positive threshold, 24 bits.</summary>
        Public Function f_sControllerThresholds() As String
            Return f_sAnalog24Bits(pdPosThreshold)
        End Function
#End Region

    End Class

End Namespace
