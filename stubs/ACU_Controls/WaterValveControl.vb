' Stand-in for WaterValveControl of the ACU_Controls library (the maker's control library, not served by any
' registry), written from how src/ uses it: the water valve controller of the ICMIII modules. It holds the valve's
' modes, output limits, motor start value and hysteresis, and gives them as the FSP102 data: the forms take its
' first two hex digits (mode bits), put the valve multiplexer in between and send the 24 digits after them.
Namespace ACU_Controls

    ''' <summary>
    ''' The water valve controller: PWM mode, output 2 mode, output limits, motor start value and hysteresis.
    ''' </summary>
    Public Class WaterValveControl
        Inherits ParameterFieldsControl

#Region "Declarations"
        Private ReadOnly chk_PWMModeActive As CheckBox
        Private ReadOnly chk_Out2_Mode As CheckBox
        Private ReadOnly tbo_UoMaxValue As TextBox
        Private ReadOnly tbo_UoMinValue As TextBox
        Private ReadOnly tbo_MotorStartValue As TextBox
        Private ReadOnly tbo_Hysteresis As TextBox

        Public Property pdMaxVoltValue As Double = 11
        Public Property pdMinVoltValue As Double = -11
        Public Property pdValueToBeShownInLiveView As Double
#End Region

        Public Sub New()
            chk_PWMModeActive = AddSwitchField("PWM mode")
            chk_Out2_Mode = AddSwitchField("Output 2 mode")
            tbo_UoMaxValue = AddNumberField("Max. value", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_UoMinValue = AddNumberField("Min. value", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_MotorStartValue = AddNumberField("Motor start value", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_Hysteresis = AddNumberField("Hysteresis", Function() pdMinVoltValue, Function() pdMaxVoltValue)
        End Sub

#Region "Properties"
        Public Property pbPWMModeActive As Boolean
            Get
                Return chk_PWMModeActive.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_PWMModeActive, value)
            End Set
        End Property

        Public Property pbOut2_Mode As Boolean
            Get
                Return chk_Out2_Mode.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_Out2_Mode, value)
            End Set
        End Property

        Public Property pdUoMaxValue As Double
            Get
                Return GetNumber(tbo_UoMaxValue)
            End Get
            Set(value As Double)
                SetNumber(tbo_UoMaxValue, value)
            End Set
        End Property

        Public Property pdUoMinValue As Double
            Get
                Return GetNumber(tbo_UoMinValue)
            End Get
            Set(value As Double)
                SetNumber(tbo_UoMinValue, value)
            End Set
        End Property

        Public Property pdMotorStartValue As Double
            Get
                Return GetNumber(tbo_MotorStartValue)
            End Get
            Set(value As Double)
                SetNumber(tbo_MotorStartValue, value)
            End Set
        End Property

        Public Property pdHysteresis As Double
            Get
                Return GetNumber(tbo_Hysteresis)
            End Get
            Set(value As Double)
                SetNumber(tbo_Hysteresis, value)
            End Set
        End Property

        Public Property psMaxValueLabelText As String
            Get
                Return FieldLabel(tbo_UoMaxValue).Text
            End Get
            Set(value As String)
                FieldLabel(tbo_UoMaxValue).Text = value
            End Set
        End Property

        Public Property psMinValueLabelText As String
            Get
                Return FieldLabel(tbo_UoMinValue).Text
            End Get
            Set(value As String)
                FieldLabel(tbo_UoMinValue).Text = value
            End Set
        End Property

        Public Property psMotorStartValueLabel As String
            Get
                Return FieldLabel(tbo_MotorStartValue).Text
            End Get
            Set(value As String)
                FieldLabel(tbo_MotorStartValue).Text = value
            End Set
        End Property
#End Region

#Region "Conversions"
        ''' <summary>
        ''' FSP102 data of the valve: the mode bits as 2 hex digits (bit 0 PWM mode, bit 1 output 2 mode), then the
        ''' max. value, min. value, motor start value and hysteresis as 24-bit voltages of 6 hex digits each.
        ''' </summary>
        Public Function f_sFSPxxx_WaterValveControlValues() As String
            Dim lModeBits As Long = If(pbPWMModeActive, 1, 0) + If(pbOut2_Mode, 2, 0)
            Return f_sLongToHex(lModeBits, 2) &
                   f_sVoltToHex(pdUoMaxValue, 6) & f_sVoltToHex(pdUoMinValue, 6) &
                   f_sVoltToHex(pdMotorStartValue, 6) & f_sVoltToHex(pdHysteresis, 6)
        End Function

        Protected Overrides Function f_sLiveViewText() As String
            Return pdValueToBeShownInLiveView.ToString("0.000") & " V"
        End Function
#End Region

    End Class

End Namespace
