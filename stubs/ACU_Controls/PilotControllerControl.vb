' Stand-in for ACU_Controls.PilotControllerControl (the maker's control library, not served by any registry), written
' from how src/ uses it: a P controller (gain P1, output limits) that adds pulses to its output: four pulse values with
' their times (A to D), the current thresholds from which pulses B to D are given, and the pulse switch. The forms send
' FSPxxx_Controller_P_Settings, _Limits and _PulseValues from it.
Namespace ACU_Controls

    Public Class PilotControllerControl
        Inherits ACUControllerControlBase

        Private ReadOnly fld_P1 As NumberField
        Private ReadOnly fld_UoMax As NumberField
        Private ReadOnly fld_UoMin As NumberField
        Private ReadOnly chk_PulsActiveSwitch As CheckBox
        Private ReadOnly fld_PulseValue(3) As NumberField
        Private ReadOnly fld_PulseTime(3) As NumberField
        Private ReadOnly fld_CurrentThreshold(2) As NumberField

        Public Sub New()
            fld_P1 = AddNumberField("P1 gain", "0.000###", False)
            fld_P1.dMin = -2048
            fld_P1.dMax = 2047.999999
            fld_UoMax = AddNumberField("Uo max [V]", "0.000")
            fld_UoMin = AddNumberField("Uo min [V]", "0.000")
            chk_PulsActiveSwitch = AddFlagField("Pulses active")
            For i As Integer = 0 To 3
                If i > 0 Then fld_CurrentThreshold(i - 1) = AddNumberField("Current thr. " & "ABCD".Chars(i) & " [V]", "0.000")
                fld_PulseValue(i) = AddNumberField("Pulse value " & "ABCD".Chars(i) & " [V]", "0.000")
                fld_PulseTime(i) = AddNumberField("Pulse time " & "ABCD".Chars(i), "0", False)
                fld_PulseTime(i).dMin = 0
                fld_PulseTime(i).dMax = &HFFFFFF
            Next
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

        Public Property pbPulsActiveSwitch As Boolean
            Get
                Return chk_PulsActiveSwitch.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_PulsActiveSwitch, value)
            End Set
        End Property

        Public Property pdPulseValueA As Double
            Get
                Return fld_PulseValue(0).Value
            End Get
            Set(value As Double)
                fld_PulseValue(0).Value = value
            End Set
        End Property

        Public Property pdPulseValueB As Double
            Get
                Return fld_PulseValue(1).Value
            End Get
            Set(value As Double)
                fld_PulseValue(1).Value = value
            End Set
        End Property

        Public Property pdPulseValueC As Double
            Get
                Return fld_PulseValue(2).Value
            End Get
            Set(value As Double)
                fld_PulseValue(2).Value = value
            End Set
        End Property

        Public Property pdPulseValueD As Double
            Get
                Return fld_PulseValue(3).Value
            End Get
            Set(value As Double)
                fld_PulseValue(3).Value = value
            End Set
        End Property

        Public Property piPulseTimeA As Integer
            Get
                Return CType(fld_PulseTime(0).Value, Integer)
            End Get
            Set(value As Integer)
                fld_PulseTime(0).Value = value
            End Set
        End Property

        Public Property piPulseTimeB As Integer
            Get
                Return CType(fld_PulseTime(1).Value, Integer)
            End Get
            Set(value As Integer)
                fld_PulseTime(1).Value = value
            End Set
        End Property

        Public Property piPulseTimeC As Integer
            Get
                Return CType(fld_PulseTime(2).Value, Integer)
            End Get
            Set(value As Integer)
                fld_PulseTime(2).Value = value
            End Set
        End Property

        Public Property piPulseTimeD As Integer
            Get
                Return CType(fld_PulseTime(3).Value, Integer)
            End Get
            Set(value As Integer)
                fld_PulseTime(3).Value = value
            End Set
        End Property

        Public Property pdCurrentThresholdB As Double
            Get
                Return fld_CurrentThreshold(0).Value
            End Get
            Set(value As Double)
                fld_CurrentThreshold(0).Value = value
            End Set
        End Property

        Public Property pdCurrentThresholdC As Double
            Get
                Return fld_CurrentThreshold(1).Value
            End Get
            Set(value As Double)
                fld_CurrentThreshold(1).Value = value
            End Set
        End Property

        Public Property pdCurrentThresholdD As Double
            Get
                Return fld_CurrentThreshold(2).Value
            End Get
            Set(value As Double)
                fld_CurrentThreshold(2).Value = value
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

        ''' <summary>
        ''' A flag byte (bit 0 pulses active), the pulse values A to D, the pulse times A to D and the current thresholds
        ''' B to D, 24 bits each.
        ''' </summary>
        Public Function f_sController_PulseSettings() As String
            Dim sData As String = If(pbPulsActiveSwitch, "01", "00")
            For Each fld As NumberField In fld_PulseValue
                sData &= f_sAnalog24Bits(fld.Value)
            Next
            For Each fld As NumberField In fld_PulseTime
                sData &= f_sUnsignedHex(fld.Value, 6)
            Next
            For Each fld As NumberField In fld_CurrentThreshold
                sData &= f_sAnalog24Bits(fld.Value)
            Next
            Return sData
        End Function
#End Region

    End Class

End Namespace
