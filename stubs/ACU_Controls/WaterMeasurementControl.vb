' Stand-in for WaterMeasurementControl of the ACU_Controls library (the maker's control library, not served by any
' registry), written from how src/ uses it: one water flow meter of a module (40xDIM, ICMIII up to 7_4). It holds
' the meter's type, pulses per litre and flow thresholds, turns the thresholds into the pulse times of FSP063/FSP101
' and a measured time between two pulses (in µs, FSP064/FSP100) into litres per minute.
Namespace ACU_Controls

    ''' <summary>
    ''' A water flow meter: type, pulses per litre, the range and the min./max. flow thresholds in l/min.
    ''' </summary>
    Public Class WaterMeasurementControl
        Inherits ParameterFieldsControl

        ''' <summary>The kinds of flow meter a module input takes; the number goes into FSP055.</summary>
        Public Enum e_WaterFlowMeterType
            Disabled = 0
            PulseOutput = 1
            FrequencyOutput = 2
        End Enum

#Region "Declarations"
        Private Const clMaxPulseTime_24Bits As Long = &HFFFFFFL
        Private Const cdMicroSecondsPerMinute As Double = 60000000.0

        Private ReadOnly cbo_WaterFlowMeterType As ComboBox
        Private ReadOnly tbo_PulsesPerLiter As TextBox
        Private ReadOnly tbo_MaxWaterFlowThreshold As TextBox
        Private ReadOnly tbo_MinWaterFlowThreshold As TextBox
        Private dMaxWaterFlow As Double = 500
        Private dMinWaterFlow As Double

        Public Property pdValueToBeShownInLiveView As Double
#End Region

        Public Sub New()
            cbo_WaterFlowMeterType = AddChoiceField("Flow meter type", [Enum].GetNames(GetType(e_WaterFlowMeterType)))
            tbo_PulsesPerLiter = AddNumberField("Pulses per litre", Function() 0, Function() Double.MaxValue)
            tbo_MaxWaterFlowThreshold = AddNumberField("Max. flow [l/min]", Function() dMinWaterFlow, Function() dMaxWaterFlow)
            tbo_MinWaterFlowThreshold = AddNumberField("Min. flow [l/min]", Function() dMinWaterFlow, Function() dMaxWaterFlow)
        End Sub

#Region "Properties"
        Public Property piWaterFlowMeterType As Integer
            Get
                Return cbo_WaterFlowMeterType.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_WaterFlowMeterType, value)
            End Set
        End Property

        Public Property pdPulsesPerLiter As Double
            Get
                Return GetNumber(tbo_PulsesPerLiter)
            End Get
            Set(value As Double)
                SetNumber(tbo_PulsesPerLiter, value)
            End Set
        End Property

        ''' <summary>Upper end of the flow a threshold may take.</summary>
        Public Property pdMaxWaterFlow As Double
            Get
                Return dMaxWaterFlow
            End Get
            Set(value As Double)
                dMaxWaterFlow = value
            End Set
        End Property

        ''' <summary>Lower end of the flow a threshold may take.</summary>
        Public Property pdMinWaterFlow As Double
            Get
                Return dMinWaterFlow
            End Get
            Set(value As Double)
                dMinWaterFlow = value
            End Set
        End Property

        Public Property pdMaxWaterFlowThreshold As Double
            Get
                Return GetNumber(tbo_MaxWaterFlowThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_MaxWaterFlowThreshold, value)
            End Set
        End Property

        Public Property pdMinWaterFlowThreshold As Double
            Get
                Return GetNumber(tbo_MinWaterFlowThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_MinWaterFlowThreshold, value)
            End Set
        End Property
#End Region

#Region "Conversions"
        ''' <summary>
        ''' Litres per minute of a measured time between two pulses in µs. A zero time, a meter without pulses per
        ''' litre and a disabled meter give 0.
        ''' </summary>
        Public Function f_dCalcFlowValue(ByVal lTimeBetweenTwoPulses_in_us As Long) As Double
            Return f_dFlowFromPulseTime(lTimeBetweenTwoPulses_in_us, pdPulsesPerLiter, piWaterFlowMeterType)
        End Function

        ''' <summary>
        ''' FSP data of this meter: the pulse time of the max. flow threshold, then that of the min. flow threshold,
        ''' each in µs as 6 hex digits. A threshold of 0 l/min gives the longest time.
        ''' </summary>
        Public Function f_sFSPxxx_MaxMinFlowTime() As String
            Return f_sLongToHex(f_lPulseTimeOfFlow(pdMaxWaterFlowThreshold, pdPulsesPerLiter, clMaxPulseTime_24Bits), 6) &
                   f_sLongToHex(f_lPulseTimeOfFlow(pdMinWaterFlowThreshold, pdPulsesPerLiter, clMaxPulseTime_24Bits), 6)
        End Function

        ''' <summary>Flow in l/min of a time between two pulses in µs (shared with WaterMeasurementControl_7_0).</summary>
        Friend Shared Function f_dFlowFromPulseTime(ByVal lTime_in_us As Long, ByVal dPulsesPerLiter As Double, ByVal iMeterType As Integer) As Double
            If lTime_in_us <= 0 OrElse dPulsesPerLiter <= 0 OrElse iMeterType = e_WaterFlowMeterType.Disabled Then Return 0
            Return cdMicroSecondsPerMinute / (dPulsesPerLiter * lTime_in_us)
        End Function

        ''' <summary>Time between two pulses in µs at a flow in l/min, at most lMaxTime.</summary>
        Friend Shared Function f_lPulseTimeOfFlow(ByVal dFlow_LitersPerMin As Double, ByVal dPulsesPerLiter As Double, ByVal lMaxTime As Long) As Long
            If dFlow_LitersPerMin <= 0 OrElse dPulsesPerLiter <= 0 Then Return lMaxTime
            Return CLng(Math.Min(Math.Round(cdMicroSecondsPerMinute / (dPulsesPerLiter * dFlow_LitersPerMin)), lMaxTime))
        End Function

        Protected Overrides Function f_sLiveViewText() As String
            Return pdValueToBeShownInLiveView.ToString("0.0") & " l/min"
        End Function
#End Region

    End Class

End Namespace
