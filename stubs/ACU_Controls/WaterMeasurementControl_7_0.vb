' Stand-in for WaterMeasurementControl_7_0 of the ACU_Controls library (the maker's control library, not served by
' any registry), written from how src/ uses it: one water flow meter of the ICMIII 7_5 and later and ICM_SR/PrimCtrl
' modules. It holds the meter's type, pulses per litre and valid flow range, turns the range's upper end into the
' shortest valid time between two pulses (FSP101, µs, 4 hex digits) and a measured time between two pulses
' (FSP100, µs) into litres per minute.
Namespace ACU_Controls

    ''' <summary>
    ''' A water flow meter: type, pulses per litre and the valid flow range in l/min.
    ''' </summary>
    Public Class WaterMeasurementControl_7_0
        Inherits ParameterFieldsControl

#Region "Declarations"
        Private Const clMaxPulseTime_16Bits As Long = &HFFFFL

        Private ReadOnly cbo_WaterFlowMeterType As ComboBox
        Private ReadOnly tbo_PulsesPerLiter As TextBox
        Private ReadOnly tbo_FlowRate_LitersPerMin_MaxVal As TextBox
        Private ReadOnly tbo_FlowRate_LitersPerMin_MinVal As TextBox

        ''' <summary>Raised at each change the user makes, also when the control already counts as changed.</summary>
        Public Event UserChangedControlSettingsRepetitive(ByVal sender As Object, ByVal e As EventArgs)

        Public Property pdValueToBeShownInLiveView As Double
        ''' <summary>The value of one bit of the module's measured values, as the designer sets it.</summary>
        Public Property pdLSBValue As Double
#End Region

        Public Sub New()
            cbo_WaterFlowMeterType = AddChoiceField("Flow meter type", [Enum].GetNames(GetType(WaterMeasurementControl.e_WaterFlowMeterType)))
            tbo_PulsesPerLiter = AddNumberField("Pulses per litre", Function() 0, Function() Double.MaxValue)
            tbo_FlowRate_LitersPerMin_MaxVal = AddNumberField("Max. flow [l/min]", Function() 0, Function() Double.MaxValue)
            tbo_FlowRate_LitersPerMin_MinVal = AddNumberField("Min. flow [l/min]", Function() 0, Function() Double.MaxValue)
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

        Public Property pdFlowRate_LitersPerMin_MaxVal As Double
            Get
                Return GetNumber(tbo_FlowRate_LitersPerMin_MaxVal)
            End Get
            Set(value As Double)
                SetNumber(tbo_FlowRate_LitersPerMin_MaxVal, value)
            End Set
        End Property

        Public Property pdFlowRate_LitersPerMin_MinVal As Double
            Get
                Return GetNumber(tbo_FlowRate_LitersPerMin_MinVal)
            End Get
            Set(value As Double)
                SetNumber(tbo_FlowRate_LitersPerMin_MinVal, value)
            End Set
        End Property
#End Region

        Protected Overrides Sub OnFieldChangedByUser()
            RaiseEvent UserChangedControlSettingsRepetitive(Me, EventArgs.Empty)
        End Sub

#Region "Conversions"
        ''' <summary>
        ''' Litres per minute of a measured time between two pulses in µs. A zero time, a meter without pulses per
        ''' litre and a disabled meter give 0.
        ''' </summary>
        Public Function f_dCalcFlowValueInLiters(ByVal lTimeBetweenTwoPulses_in_us As Long) As Double
            Return WaterMeasurementControl.f_dFlowFromPulseTime(lTimeBetweenTwoPulses_in_us, pdPulsesPerLiter, piWaterFlowMeterType)
        End Function

        ''' <summary>
        ''' FSP data of this meter: the shortest valid time between two pulses, i.e. the time at the max. flow, in µs
        ''' as 4 hex digits. No max. flow gives the longest time.
        ''' </summary>
        Public Function f_sFSPxxx_ValidMinTimeBetweenTwoPulses_in_us() As String
            Return f_sLongToHex(WaterMeasurementControl.f_lPulseTimeOfFlow(pdFlowRate_LitersPerMin_MaxVal, pdPulsesPerLiter, clMaxPulseTime_16Bits), 4)
        End Function

        Protected Overrides Function f_sLiveViewText() As String
            Return pdValueToBeShownInLiveView.ToString("0.0") & " l/min"
        End Function
#End Region

    End Class

End Namespace
