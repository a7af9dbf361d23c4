' Stand-in for PWMControlVariableFrequenz_7_4 of the ACU_Controls library (the maker's control library, not served
' by any registry), written from how src/ uses it: the PWM generator of the ICMIII 7_7 module. It is
' PWMControlVariableFrequenz_7_1 with one dead time for V5 and V6 together, its mode list open to the form, and the
' dead times of the firing signals as FSP127 data.
Namespace ACU_Controls

    ''' <summary>
    ''' The PWM generator of the ICMIII 7_7 module: V5 and V6 share one dead time.
    ''' </summary>
    Public Class PWMControlVariableFrequenz_7_4
        Inherits PWMControlVariableFrequenz_7_1

        Public Sub New()
            ' V5 and V6 share one dead time: the V5 list stands for both, the V6 list follows it.
            FieldLabel(cbo_DeadtimeV5).Text = "Dead time V5/V6"
            ShowField(cbo_DeadtimeV6, False)
            AddHandler cbo_DeadtimeV5.SelectedIndexChanged, Sub() SetChoice(cbo_DeadtimeV6, cbo_DeadtimeV5.SelectedIndex)
        End Sub

        Public Property piDeadtimeV5V6SelectedIndex As Integer
            Get
                Return cbo_DeadtimeV5.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_DeadtimeV5, value)
                SetChoice(cbo_DeadtimeV6, value)
            End Set
        End Property

        ''' <summary>The entries of the mode list (the form takes out the modes the module doesn't have).</summary>
        Public ReadOnly Property pcboModeItems As ComboBox.ObjectCollection
            Get
                Return cbo_Mode.Items
            End Get
        End Property

        ''' <summary>
        ''' FSP127 data, bits 55..0 as 14 hex digits: the V5/V6 block time in µs (8 bits), then the dead times of
        ''' V9-V12, V5/V6 and V1-V4 (16 bits each) in counts of the PWM clock for the current output frequency.
        ''' </summary>
        Public Function f_sFiringSignalDeadTimeValues_55to0() As String
            ps_CalcPLLValues()
            Return f_sLongToHex(Math.Max(piV5V6BlocktimeSelectedIndex, 0), 2) &
                   f_sLongToHex(f_lDeadtimeCounts(piDeadtimeV9V12SelectedIndex), 4) &
                   f_sLongToHex(f_lDeadtimeCounts(piDeadtimeV5V6SelectedIndex), 4) &
                   f_sLongToHex(f_lDeadtimeCounts(piDeadtimeV1V4SelectedIndex), 4)
        End Function

        Private Function f_lDeadtimeCounts(ByVal iDeadtimeIndex As Integer) As Long
            Return CLng(Math.Round(f_dDeadtime_us(iDeadtimeIndex) * pdPWMClock_Hz / 1000000.0))
        End Function

    End Class

End Namespace
