' Stand-in for PWMControl of the ACU_Controls library (the maker's control library, not served by any registry),
' written from how src/ uses it: the PWM generator of the ADIOM module with a fixed set of switching frequencies.
' It holds the PWM mode, frequency, block mode, dead and block times, thresholds, gate resistors and output
' limits, and gives them as the FSP data the forms send: the configuration bits 23..0 of FSP110, the limits of
' FSP111 and the inhibit values of FSP112. It is also the common part of PWMControlVariableFrequenz and its
' versions, which take a free output frequency instead of the fixed set.
Imports System.Globalization

Namespace ACU_Controls

    ''' <summary>
    ''' A PWM generator: mode, frequency, dead times of the switches V1-V4, V5 and V6, blocking, thresholds, gate
    ''' resistors and output limits.
    ''' </summary>
    Public Class PWMControl
        Inherits ParameterFieldsControl

#Region "Declarations"
        ''' <summary>The PWM modes; index 5 is the primary controlled mode the ICM_PrimCtrl form selects.</summary>
        Private Shared ReadOnly asModeItems() As String = {"Disabled", "PWM", "PWM inverted", "H-bridge", "H-bridge 0°/90°", "Primary controlled"}
        Private Shared ReadOnly asFrequencyItems() As String = {"1 kHz", "2 kHz", "4 kHz", "5 kHz", "8 kHz", "10 kHz", "16 kHz", "20 kHz"}
        Private Shared ReadOnly asBlockModeItems() As String = {"Disabled", "Uo controller block", "V5/V6 threshold", "Uo and V5/V6"}

        Protected ReadOnly cbo_Mode As ComboBox
        Protected ReadOnly cbo_Frequency As ComboBox
        Protected ReadOnly tbo_OutputFrequency As TextBox
        Protected ReadOnly chk_HighPresicionModeActive As CheckBox
        Protected ReadOnly cbo_BlockMode As ComboBox
        Protected ReadOnly cbo_DeadtimeV1V4 As ComboBox
        Protected ReadOnly cbo_DeadtimeV5 As ComboBox
        Protected ReadOnly cbo_DeadtimeV6 As ComboBox
        Protected ReadOnly cbo_V5V6Blocktime As ComboBox
        Private ReadOnly tbo_UoControllerBlockValue As TextBox
        Private ReadOnly tbo_V5OnThreshold As TextBox
        Private ReadOnly tbo_V6OnThreshold As TextBox
        Private ReadOnly tbo_IGBTGateOnResistorV1V4 As TextBox
        Private ReadOnly tbo_IGBTGateOffResistorV1V4 As TextBox
        Private ReadOnly tbo_IGBTGateOnResistorV5 As TextBox
        Private ReadOnly tbo_IGBTGateOffResistorV5 As TextBox
        Private ReadOnly tbo_IGBTGateOnResistorV6 As TextBox
        Private ReadOnly tbo_IGBTGateOffResistorV6 As TextBox
        Private ReadOnly tbo_UoMaxValue As TextBox
        Private ReadOnly tbo_UoMinValue As TextBox

        Public Property pdMaxVoltValue As Double = 11
        Public Property pdMinVoltValue As Double = -11
        ''' <summary>Largest gate resistor value the user may enter.</summary>
        Public Property pdIGBTResistorMaxValue As Double = 100
#End Region

#Region "Constructors"
        Public Sub New()
            Me.New(True)
        End Sub

        ''' <summary>
        ''' Builds the fields; bFixedFrequency chooses the fixed frequency list (PWMControl) or the free output
        ''' frequency with its high precision mode (PWMControlVariableFrequenz).
        ''' </summary>
        Protected Sub New(ByVal bFixedFrequency As Boolean)
            cbo_Mode = AddChoiceField("Mode", asModeItems)
            If bFixedFrequency Then
                cbo_Frequency = AddChoiceField("Frequency", asFrequencyItems)
            Else
                tbo_OutputFrequency = AddNumberField("Frequency [kHz]", Function() 0, Function() 20000)
                chk_HighPresicionModeActive = AddSwitchField("High precision mode")
            End If
            cbo_BlockMode = AddChoiceField("Block mode", asBlockModeItems)
            cbo_DeadtimeV1V4 = AddChoiceField("Dead time V1-V4", f_asDeadtimeItems())
            cbo_DeadtimeV5 = AddChoiceField("Dead time V5", f_asDeadtimeItems())
            cbo_DeadtimeV6 = AddChoiceField("Dead time V6", f_asDeadtimeItems())
            cbo_V5V6Blocktime = AddChoiceField("V5/V6 block time", f_asBlocktimeItems())
            tbo_UoControllerBlockValue = AddNumberField("Uo controller block", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_V5OnThreshold = AddNumberField("V5 on threshold", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_V6OnThreshold = AddNumberField("V6 on threshold", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_IGBTGateOnResistorV1V4 = AddNumberField("Gate on R V1-V4 [Ohm]", Function() 0, Function() pdIGBTResistorMaxValue)
            tbo_IGBTGateOffResistorV1V4 = AddNumberField("Gate off R V1-V4 [Ohm]", Function() 0, Function() pdIGBTResistorMaxValue)
            tbo_IGBTGateOnResistorV5 = AddNumberField("Gate on R V5 [Ohm]", Function() 0, Function() pdIGBTResistorMaxValue)
            tbo_IGBTGateOffResistorV5 = AddNumberField("Gate off R V5 [Ohm]", Function() 0, Function() pdIGBTResistorMaxValue)
            tbo_IGBTGateOnResistorV6 = AddNumberField("Gate on R V6 [Ohm]", Function() 0, Function() pdIGBTResistorMaxValue)
            tbo_IGBTGateOffResistorV6 = AddNumberField("Gate off R V6 [Ohm]", Function() 0, Function() pdIGBTResistorMaxValue)
            tbo_UoMaxValue = AddNumberField("Max. value", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_UoMinValue = AddNumberField("Min. value", Function() pdMinVoltValue, Function() pdMaxVoltValue)
        End Sub

        ''' <summary>Dead times from 0.25 µs to 4 µs in steps of 0.25 µs ("1,0µSec" is index 3).</summary>
        Protected Shared Function f_asDeadtimeItems() As String()
            Dim asItems(15) As String
            For i As Integer = 0 To 15
                asItems(i) = f_dDeadtime_us(i).ToString("0.0#", CultureInfo.InvariantCulture).Replace("."c, ","c) & "µSec"
            Next
            Return asItems
        End Function

        ''' <summary>The dead time in µs of a dead time index.</summary>
        Protected Shared Function f_dDeadtime_us(ByVal iIndex As Integer) As Double
            Return Math.Max(iIndex, 0) * 0.25 + 0.25
        End Function

        ''' <summary>Block times from 0 µs to 15 µs in steps of 1 µs.</summary>
        Private Shared Function f_asBlocktimeItems() As String()
            Dim asItems(15) As String
            For i As Integer = 0 To 15
                asItems(i) = i.ToString(CultureInfo.InvariantCulture) & "µSec"
            Next
            Return asItems
        End Function
#End Region

#Region "Mode and times"
        Public Property piModeSelectedIndex As Integer
            Get
                Return cbo_Mode.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_Mode, value)
            End Set
        End Property

        ''' <summary>False keeps the mode fixed: the user can't change it.</summary>
        Public Property pbModeEnable As Boolean
            Get
                Return cbo_Mode.Enabled
            End Get
            Set(value As Boolean)
                cbo_Mode.Enabled = value
            End Set
        End Property

        Public Property piFrequencySelectedIndex As Integer
            Get
                Return If(cbo_Frequency Is Nothing, -1, cbo_Frequency.SelectedIndex)
            End Get
            Set(value As Integer)
                If cbo_Frequency IsNot Nothing Then SetChoice(cbo_Frequency, value)
            End Set
        End Property

        Public Property piBlockModeSelectedIndex As Integer
            Get
                Return cbo_BlockMode.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_BlockMode, value)
            End Set
        End Property

        Public Property piDeadtimeV1V4SelectedIndex As Integer
            Get
                Return cbo_DeadtimeV1V4.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_DeadtimeV1V4, value)
            End Set
        End Property

        Public Property piDeadtimeV5SelectedIndex As Integer
            Get
                Return cbo_DeadtimeV5.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_DeadtimeV5, value)
            End Set
        End Property

        Public Property piDeadtimeV6SelectedIndex As Integer
            Get
                Return cbo_DeadtimeV6.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_DeadtimeV6, value)
            End Set
        End Property

        Public Property piV5V6BlocktimeSelectedIndex As Integer
            Get
                Return cbo_V5V6Blocktime.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_V5V6Blocktime, value)
            End Set
        End Property
#End Region

#Region "Values"
        Public Property pdUoControllerBlockValue As Double
            Get
                Return GetNumber(tbo_UoControllerBlockValue)
            End Get
            Set(value As Double)
                SetNumber(tbo_UoControllerBlockValue, value)
            End Set
        End Property

        Public Property pdV5OnThreshold As Double
            Get
                Return GetNumber(tbo_V5OnThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_V5OnThreshold, value)
            End Set
        End Property

        Public Property pdV6OnThreshold As Double
            Get
                Return GetNumber(tbo_V6OnThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_V6OnThreshold, value)
            End Set
        End Property

        Public Property pdIGBTGateOnResistorV1V4 As Double
            Get
                Return GetNumber(tbo_IGBTGateOnResistorV1V4)
            End Get
            Set(value As Double)
                SetNumber(tbo_IGBTGateOnResistorV1V4, value)
            End Set
        End Property

        Public Property pdIGBTGateOffResistorV1V4 As Double
            Get
                Return GetNumber(tbo_IGBTGateOffResistorV1V4)
            End Get
            Set(value As Double)
                SetNumber(tbo_IGBTGateOffResistorV1V4, value)
            End Set
        End Property

        Public Property pdIGBTGateOnResistorV5 As Double
            Get
                Return GetNumber(tbo_IGBTGateOnResistorV5)
            End Get
            Set(value As Double)
                SetNumber(tbo_IGBTGateOnResistorV5, value)
            End Set
        End Property

        Public Property pdIGBTGateOffResistorV5 As Double
            Get
                Return GetNumber(tbo_IGBTGateOffResistorV5)
            End Get
            Set(value As Double)
                SetNumber(tbo_IGBTGateOffResistorV5, value)
            End Set
        End Property

        Public Property pdIGBTGateOnResistorV6 As Double
            Get
                Return GetNumber(tbo_IGBTGateOnResistorV6)
            End Get
            Set(value As Double)
                SetNumber(tbo_IGBTGateOnResistorV6, value)
            End Set
        End Property

        Public Property pdIGBTGateOffResistorV6 As Double
            Get
                Return GetNumber(tbo_IGBTGateOffResistorV6)
            End Get
            Set(value As Double)
                SetNumber(tbo_IGBTGateOffResistorV6, value)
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
#End Region

#Region "FSP data"
        ''' <summary>
        ''' FSP110 configuration bits 23..0 as 6 hex digits: 2..0 mode, 5..3 frequency (for a free output frequency
        ''' the clock that ps_CalcPLLValues chose), 7..6 block mode, 11..8 dead time V1-V4, 15..12 dead time V5,
        ''' 19..16 dead time V6, 23..20 V5/V6 block time. Nothing selected counts as the first entry.
        ''' </summary>
        Public Function f_sPWM_Config_23to0() As String
            Dim lConfig As Long = (Math.Max(cbo_Mode.SelectedIndex, 0) And &H7L) Or
                                  ((CLng(f_iFrequencyBits()) And &H7L) << 3) Or
                                  ((Math.Max(cbo_BlockMode.SelectedIndex, 0) And &H3L) << 6) Or
                                  ((Math.Max(cbo_DeadtimeV1V4.SelectedIndex, 0) And &HFL) << 8) Or
                                  ((Math.Max(cbo_DeadtimeV5.SelectedIndex, 0) And &HFL) << 12) Or
                                  ((Math.Max(cbo_DeadtimeV6.SelectedIndex, 0) And &HFL) << 16) Or
                                  ((Math.Max(cbo_V5V6Blocktime.SelectedIndex, 0) And &HFL) << 20)
            Return f_sLongToHex(lConfig, 6)
        End Function

        ''' <summary>The 3 frequency bits of the configuration: here the index of the fixed frequency.</summary>
        Protected Overridable Function f_iFrequencyBits() As Integer
            Return Math.Max(piFrequencySelectedIndex, 0)
        End Function

        ''' <summary>FSP111 data: max. value, then min. value, each a 24-bit voltage of 6 hex digits.</summary>
        Public Function f_sPWMLimits() As String
            Return f_sVoltToHex(pdUoMaxValue, 6) & f_sVoltToHex(pdUoMinValue, 6)
        End Function

        ''' <summary>
        ''' FSP112 data: V6 on threshold, V5 on threshold, then the Uo controller block value, each a 24-bit voltage
        ''' of 6 hex digits.
        ''' </summary>
        Public Function f_sPWMInhibitValue() As String
            Return f_sVoltToHex(pdV6OnThreshold, 6) & f_sVoltToHex(pdV5OnThreshold, 6) & f_sVoltToHex(pdUoControllerBlockValue, 6)
        End Function
#End Region

    End Class

End Namespace
