' Stand-in for TreshholdComparatorControl of the ACU_Controls library (the maker's control library, not served by
' any registry), written from how src/ uses it: a comparator with one threshold, which the configuration file
' writer stores (activated, on threshold) and whose user changes mark the form title (mod_Functions). No form of
' src/ holds one; the forms' threshold comparators (e.g. DegaussTreshholdComparatorControl) are ComparatorControls.
Namespace ACU_Controls

    ''' <summary>
    ''' A comparator with one on threshold that can be switched on and off.
    ''' </summary>
    Public Class TreshholdComparatorControl
        Inherits ParameterFieldsControl

        Private Const cdMaxThresholdVolt As Double = 11

        Private ReadOnly chk_ComparatorActivated As CheckBox
        Private ReadOnly tbo_ComparatorOnThreshold As TextBox

        Public Sub New()
            chk_ComparatorActivated = AddSwitchField("Comparator activated")
            tbo_ComparatorOnThreshold = AddNumberField("On thresh.", Function() -cdMaxThresholdVolt, Function() cdMaxThresholdVolt)
        End Sub

        Public Property pbchk_ComparatorActivated As Boolean
            Get
                Return chk_ComparatorActivated.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_ComparatorActivated, value)
            End Set
        End Property

        Public Property pdComparatorOnThreshold As Double
            Get
                Return GetNumber(tbo_ComparatorOnThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_ComparatorOnThreshold, value)
            End Set
        End Property

    End Class

End Namespace
