' Stand-in for PWMControlVariableFrequenz of the ACU_Controls library (the maker's control library, not served by
' any registry), written from how src/ uses it: the PWM generator of the ADIOMII, ICMIII 7_0, PSMII and TS1MU1
' modules, with a free output frequency. It is PWMControl with the output frequency (kHz) and the high precision
' mode instead of the fixed frequency list. ps_CalcPLLValues works out the PWM clock (250, 125, 62.5 or 31.25 MHz,
' as the FSP109 register notes in src/ list them), the period in clock counts and, in high precision mode, the
' phase shift that makes up the rest of the period; f_sPWM_PLLPhaseShift_ReConfig gives them for FSP109 (the forms
' add its last byte).
Namespace ACU_Controls

    ''' <summary>
    ''' A PWM generator with a free output frequency and a PLL that sets its clock.
    ''' </summary>
    Public Class PWMControlVariableFrequenz
        Inherits PWMControl

#Region "Declarations"
        ''' <summary>The PWM clocks in Hz, fastest first; the index is the clock selection.</summary>
        Private Shared ReadOnly adPWMClock_Hz() As Double = {250000000.0, 125000000.0, 62500000.0, 31250000.0}
        Private Const clMaxPeriodCounts As Long = &HFFFFL
        Private Const clMaxPhaseShift As Long = 254

        Private iClockSelection As Integer
        Private lPeriodCounts As Long
        Private lPhaseShift As Long
#End Region

        Public Sub New()
            MyBase.New(False)
        End Sub

#Region "Properties"
        ''' <summary>Output frequency in kHz.</summary>
        Public Property pdOutputFrequency As Double
            Get
                Return GetNumber(tbo_OutputFrequency)
            End Get
            Set(value As Double)
                SetNumber(tbo_OutputFrequency, value)
            End Set
        End Property

        Public Property pbHighPresicionModeActive As Boolean
            Get
                Return chk_HighPresicionModeActive.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_HighPresicionModeActive, value)
            End Set
        End Property

        ''' <summary>The dead time of V1-V4 by its text, e.g. "1,0µSec".</summary>
        Public Property psDeadtimeV1V4SelectedItem As String
            Get
                Return GetChoiceItem(cbo_DeadtimeV1V4)
            End Get
            Set(value As String)
                SetChoiceItem(cbo_DeadtimeV1V4, value)
            End Set
        End Property
#End Region

#Region "PLL"
        ''' <summary>
        ''' Works out the PWM clock, the period in clock counts and the phase shift for the current output
        ''' frequency: the fastest clock whose period count fits 16 bits; in high precision mode the part of a clock
        ''' count that the whole counts miss becomes a phase shift of 0..254 (in 1/254 of a clock), otherwise 0.
        ''' </summary>
        Public Sub ps_CalcPLLValues()
            Dim dFrequency_Hz As Double = pdOutputFrequency * 1000
            iClockSelection = 0
            lPeriodCounts = 0
            lPhaseShift = 0
            If dFrequency_Hz <= 0 Then Return

            Dim dCounts As Double = adPWMClock_Hz(0) / dFrequency_Hz
            Do While dCounts > clMaxPeriodCounts AndAlso iClockSelection < adPWMClock_Hz.Length - 1
                iClockSelection += 1
                dCounts = adPWMClock_Hz(iClockSelection) / dFrequency_Hz
            Loop
            dCounts = Math.Min(dCounts, clMaxPeriodCounts)
            lPeriodCounts = CLng(Math.Floor(dCounts))
            If pbHighPresicionModeActive Then
                lPhaseShift = CLng(Math.Round((dCounts - lPeriodCounts) * clMaxPhaseShift))
            Else
                lPeriodCounts = CLng(Math.Round(dCounts))
            End If
        End Sub

        ''' <summary>The PWM clock in Hz that ps_CalcPLLValues chose.</summary>
        Protected ReadOnly Property pdPWMClock_Hz As Double
            Get
                Return adPWMClock_Hz(iClockSelection)
            End Get
        End Property

        ''' <summary>The clock selection that ps_CalcPLLValues chose (0 = 250 MHz .. 3 = 31.25 MHz).</summary>
        Protected ReadOnly Property piClockSelection As Integer
            Get
                Return iClockSelection
            End Get
        End Property

        ''' <summary>The period in clock counts that ps_CalcPLLValues worked out.</summary>
        Protected ReadOnly Property plPeriodCounts As Long
            Get
                Return lPeriodCounts
            End Get
        End Property

        ''' <summary>
        ''' FSP109 data above its last byte, from the last ps_CalcPLLValues: the counts of a period less one (the
        ''' CLEBT cycles) as 4 hex digits, then the phase shift as 2 hex digits.
        ''' </summary>
        Public Function f_sPWM_PLLPhaseShift_ReConfig() As String
            Return f_sLongToHex(Math.Max(lPeriodCounts - 1, 0), 4) & f_sLongToHex(lPhaseShift, 2)
        End Function

        ''' <summary>The 3 frequency bits of the configuration: the clock selection of the last ps_CalcPLLValues.</summary>
        Protected Overrides Function f_iFrequencyBits() As Integer
            Return iClockSelection
        End Function
#End Region

    End Class

End Namespace
