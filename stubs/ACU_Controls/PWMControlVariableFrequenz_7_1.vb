' Stand-in for PWMControlVariableFrequenz_7_1 of the ACU_Controls library (the maker's control library, not served
' by any registry), written from how src/ uses it: the PWM generator of the ICMIII 7_1 to 7_6 and NC_TestFacility
' modules. It is PWMControlVariableFrequenz with the switches V9-V12 (dead time, gate resistors), the delta current
' comparator (input selection, on/off thresholds) and the FSP108 data that sets the PWM clock and period of the
' running counter.
Namespace ACU_Controls

    ''' <summary>
    ''' A PWM generator with free output frequency, switches V9-V12 and a delta current comparator.
    ''' </summary>
    Public Class PWMControlVariableFrequenz_7_1
        Inherits PWMControlVariableFrequenz

#Region "Declarations"
        Private Shared ReadOnly asDeltaICompInputItems() As String = {"Disabled", "Actual value 1", "Actual value 2", "Set value 1", "Set value 2"}

        Protected ReadOnly cbo_DeadtimeV9V12 As ComboBox
        Private ReadOnly tbo_IGBTGateOnResistorV9V12 As TextBox
        Private ReadOnly tbo_IGBTGateOffResistorV9V12 As TextBox
        Private ReadOnly cbo_Mco_Delta_I_CompInputMux As ComboBox
        Private ReadOnly tbo_DeltaIThrOn As TextBox
        Private ReadOnly tbo_DeltaIThrOff As TextBox
#End Region

        Public Sub New()
            cbo_DeadtimeV9V12 = AddChoiceField("Dead time V9-V12", f_asDeadtimeItems())
            tbo_IGBTGateOnResistorV9V12 = AddNumberField("Gate on R V9-V12 [Ohm]", Function() 0, Function() pdIGBTResistorMaxValue)
            tbo_IGBTGateOffResistorV9V12 = AddNumberField("Gate off R V9-V12 [Ohm]", Function() 0, Function() pdIGBTResistorMaxValue)
            cbo_Mco_Delta_I_CompInputMux = AddChoiceField("Delta I comparator", asDeltaICompInputItems)
            tbo_DeltaIThrOn = AddNumberField("Delta I on thresh.", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_DeltaIThrOff = AddNumberField("Delta I off thresh.", Function() pdMinVoltValue, Function() pdMaxVoltValue)
        End Sub

#Region "Properties"
        Public Property piDeadtimeV9V12SelectedIndex As Integer
            Get
                Return cbo_DeadtimeV9V12.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_DeadtimeV9V12, value)
            End Set
        End Property

        Public Property pdIGBTGateOnResistorV9V12 As Double
            Get
                Return GetNumber(tbo_IGBTGateOnResistorV9V12)
            End Get
            Set(value As Double)
                SetNumber(tbo_IGBTGateOnResistorV9V12, value)
            End Set
        End Property

        Public Property pdIGBTGateOffResistorV9V12 As Double
            Get
                Return GetNumber(tbo_IGBTGateOffResistorV9V12)
            End Get
            Set(value As Double)
                SetNumber(tbo_IGBTGateOffResistorV9V12, value)
            End Set
        End Property

        Public Property piMco_Delta_I_CompInputMuxSelectedIndex As Integer
            Get
                Return cbo_Mco_Delta_I_CompInputMux.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_Mco_Delta_I_CompInputMux, value)
            End Set
        End Property

        ''' <summary>The delta current comparator's input by its text, e.g. "Disabled".</summary>
        Public Property psMco_Delta_I_CompInputMuxSelectedItem As String
            Get
                Return GetChoiceItem(cbo_Mco_Delta_I_CompInputMux)
            End Get
            Set(value As String)
                SetChoiceItem(cbo_Mco_Delta_I_CompInputMux, value)
            End Set
        End Property

        Public Property pdDeltaIThrOn As Double
            Get
                Return GetNumber(tbo_DeltaIThrOn)
            End Get
            Set(value As Double)
                SetNumber(tbo_DeltaIThrOn, value)
            End Set
        End Property

        Public Property pdDeltaIThrOff As Double
            Get
                Return GetNumber(tbo_DeltaIThrOff)
            End Get
            Set(value As Double)
                SetNumber(tbo_DeltaIThrOff, value)
            End Set
        End Property
#End Region

        ''' <summary>
        ''' FSP108 data for the running PWM counter, from the current output frequency: bits 23..16 hold the clock
        ''' selection in bits 21..20 and 0001 in bits 19..16 (as the register notes in src/ show), bits 15..0 the
        ''' period in clock counts.
        ''' </summary>
        Public Function f_sPWM_CLEBT_Config() As String
            ps_CalcPLLValues()
            Return f_sLongToHex((CLng(piClockSelection) << 4) Or 1L, 2) & f_sLongToHex(plPeriodCounts, 4)
        End Function

    End Class

End Namespace
