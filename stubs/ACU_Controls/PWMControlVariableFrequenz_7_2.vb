' Stand-in for PWMControlVariableFrequenz_7_2 of the ACU_Controls library (the maker's control library, not served
' by any registry), written from how src/ uses it: the PWM generator of the SR_InjSepta modules. What src/ uses of
' it is what PWMControlVariableFrequenz_7_1 holds, so it is that control under its own name.
Namespace ACU_Controls

    ''' <summary>
    ''' The PWM generator of the SR_InjSepta modules.
    ''' </summary>
    Public Class PWMControlVariableFrequenz_7_2
        Inherits PWMControlVariableFrequenz_7_1

    End Class

End Namespace
