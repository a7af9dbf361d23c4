' Stand-in for LevelDetectorControl of the ACU_Controls library (the maker's control library, not served by any
' registry), written from how src/ uses it: the current level detector of the MFU modules. It holds whether the
' detector is on, its level threshold and the delay of its output 1, and gives them in the layout the module
' answers FSP108 with (delay as one byte, threshold as 24-bit voltage, enable in bit 0 of the last digit).
Namespace ACU_Controls

    ''' <summary>
    ''' The current level detector: on/off, level threshold and the delay of output 1.
    ''' </summary>
    Public Class LevelDetectorControl
        Inherits ParameterFieldsControl

#Region "Declarations"
        Private ReadOnly chk_LevelDetectorActivated As CheckBox
        Private ReadOnly tbo_LevelThreshold As TextBox
        Private ReadOnly tbo_DelayForLDOutput1_in_s As TextBox

        Public Property pdMaxVoltValue As Double = 11
        Public Property pdMinVoltValue As Double = -11
#End Region

        Public Sub New()
            chk_LevelDetectorActivated = AddSwitchField("Activated")
            tbo_LevelThreshold = AddNumberField("Level threshold", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_DelayForLDOutput1_in_s = AddNumberField("Delay", Function() 0, Function() 255)
        End Sub

#Region "Properties"
        Public Property pbLevelDetectorActivated As Boolean
            Get
                Return chk_LevelDetectorActivated.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_LevelDetectorActivated, value)
            End Set
        End Property

        Public Property pdtbo_LevelThreshold As Double
            Get
                Return GetNumber(tbo_LevelThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_LevelThreshold, value)
            End Set
        End Property

        Public Property pdtbo_DelayForLDOutput1_in_s As Double
            Get
                Return GetNumber(tbo_DelayForLDOutput1_in_s)
            End Get
            Set(value As Double)
                SetNumber(tbo_DelayForLDOutput1_in_s, value)
            End Set
        End Property

        Public Property pslbl_DelayForLDOutput1_in_s As String
            Get
                Return FieldLabel(tbo_DelayForLDOutput1_in_s).Text
            End Get
            Set(value As String)
                FieldLabel(tbo_DelayForLDOutput1_in_s).Text = value
            End Set
        End Property
#End Region

        ''' <summary>
        ''' FSP108 data: the delay as 2 hex digits, the level threshold as 24-bit voltage (6 digits), then one digit
        ''' with the enable in bit 0.
        ''' </summary>
        Public Function f_sFSPxxx_ComparatorLimits() As String
            Return f_sLongToHex(CLng(Math.Round(pdtbo_DelayForLDOutput1_in_s)), 2) &
                   f_sVoltToHex(pdtbo_LevelThreshold, 6) &
                   f_sLongToHex(If(pbLevelDetectorActivated, 1, 0), 1)
        End Function

    End Class

End Namespace
