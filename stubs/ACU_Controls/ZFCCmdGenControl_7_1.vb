' Stand-in for ZFCCmdGenControl_7_1 of the ACU_Controls library (the maker's control library, not served by any
' registry), written from how src/ uses it: the command generation of the ZFC modules (7_3 and later). It holds the
' set value and actual value hysteresis comparators, whose thresholds it gives as the FSP087 data, and the four
' firing delays that the forms send as FSP089 (counts up to pdMaxVoltValue, 24 bits in the designers).
Namespace ACU_Controls

    ''' <summary>
    ''' Command generation of a ZFC module: two hysteresis comparators and the delays of the firing and output
    ''' enable edges.
    ''' </summary>
    Public Class ZFCCmdGenControl_7_1
        Inherits ParameterFieldsControl

#Region "Declarations"
        Private Const cdMaxThresholdVolt As Double = 11

        Private ReadOnly chk_SetValSLComparatorActive As CheckBox
        Private ReadOnly tbo_SetValSLComparatorOnThreshold As TextBox
        Private ReadOnly tbo_SetValSLComparatorOffThreshold As TextBox
        Private ReadOnly chk_ActValComparatorActive As CheckBox
        Private ReadOnly tbo_ActValComparatorOnThreshold As TextBox
        Private ReadOnly tbo_ActValComparatorOffThreshold As TextBox
        Private ReadOnly tbo_ThyFir_RE_DelayValue As TextBox
        Private ReadOnly tbo_ThyFir_FE_DelayValue As TextBox
        Private ReadOnly tbo_OE_RE_DelayValue As TextBox
        Private ReadOnly tbo_OE_FE_DelayValue As TextBox

        ''' <summary>Largest delay count the user may enter.</summary>
        Public Property pdMaxVoltValue As Double = &HFFFFFF
#End Region

        Public Sub New()
            chk_SetValSLComparatorActive = AddSwitchField("Set value comparator")
            tbo_SetValSLComparatorOnThreshold = AddNumberField("On thresh.", Function() -cdMaxThresholdVolt, Function() cdMaxThresholdVolt)
            tbo_SetValSLComparatorOffThreshold = AddNumberField("Off thresh.", Function() -cdMaxThresholdVolt, Function() cdMaxThresholdVolt)
            chk_ActValComparatorActive = AddSwitchField("Actual value comparator")
            tbo_ActValComparatorOnThreshold = AddNumberField("On thresh.", Function() -cdMaxThresholdVolt, Function() cdMaxThresholdVolt)
            tbo_ActValComparatorOffThreshold = AddNumberField("Off thresh.", Function() -cdMaxThresholdVolt, Function() cdMaxThresholdVolt)
            tbo_ThyFir_RE_DelayValue = AddNumberField("Firing rising edge delay", Function() 0, Function() pdMaxVoltValue)
            tbo_ThyFir_FE_DelayValue = AddNumberField("Firing falling edge delay", Function() 0, Function() pdMaxVoltValue)
            tbo_OE_RE_DelayValue = AddNumberField("Output enable rising delay", Function() 0, Function() pdMaxVoltValue)
            tbo_OE_FE_DelayValue = AddNumberField("Output enable falling delay", Function() 0, Function() pdMaxVoltValue)
        End Sub

#Region "Comparators"
        Public Property pbSetValSLComparatorActive As Boolean
            Get
                Return chk_SetValSLComparatorActive.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_SetValSLComparatorActive, value)
            End Set
        End Property

        Public Property pdSetValSLComparatorOnThreshold As Double
            Get
                Return GetNumber(tbo_SetValSLComparatorOnThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_SetValSLComparatorOnThreshold, value)
            End Set
        End Property

        Public Property pdSetValSLComparatorOffThreshold As Double
            Get
                Return GetNumber(tbo_SetValSLComparatorOffThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_SetValSLComparatorOffThreshold, value)
            End Set
        End Property

        Public Property pbActValComparatorActive As Boolean
            Get
                Return chk_ActValComparatorActive.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_ActValComparatorActive, value)
            End Set
        End Property

        Public Property pdActValComparatorOnThreshold As Double
            Get
                Return GetNumber(tbo_ActValComparatorOnThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_ActValComparatorOnThreshold, value)
            End Set
        End Property

        Public Property pdActValComparatorOffThreshold As Double
            Get
                Return GetNumber(tbo_ActValComparatorOffThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_ActValComparatorOffThreshold, value)
            End Set
        End Property

        ''' <summary>
        ''' FSP087 data: on and off threshold of the set value comparator, then on and off threshold of the actual
        ''' value comparator, each a 24-bit voltage of 6 hex digits. The forms send the comparators' on/off bits in
        ''' FSP086 themselves.
        ''' </summary>
        Public Function f_sZFC_Comparators_Settings() As String
            Return f_sVoltToHex(pdSetValSLComparatorOnThreshold, 6) & f_sVoltToHex(pdSetValSLComparatorOffThreshold, 6) &
                   f_sVoltToHex(pdActValComparatorOnThreshold, 6) & f_sVoltToHex(pdActValComparatorOffThreshold, 6)
        End Function
#End Region

#Region "Delays"
        Public Property pdThyFir_RE_DelayValue As Double
            Get
                Return GetNumber(tbo_ThyFir_RE_DelayValue)
            End Get
            Set(value As Double)
                SetNumber(tbo_ThyFir_RE_DelayValue, value)
            End Set
        End Property

        Public Property pdThyFir_FE_DelayValue As Double
            Get
                Return GetNumber(tbo_ThyFir_FE_DelayValue)
            End Get
            Set(value As Double)
                SetNumber(tbo_ThyFir_FE_DelayValue, value)
            End Set
        End Property

        Public Property pdOE_RE_DelayValue As Double
            Get
                Return GetNumber(tbo_OE_RE_DelayValue)
            End Get
            Set(value As Double)
                SetNumber(tbo_OE_RE_DelayValue, value)
            End Set
        End Property

        Public Property pdOE_FE_DelayValue As Double
            Get
                Return GetNumber(tbo_OE_FE_DelayValue)
            End Get
            Set(value As Double)
                SetNumber(tbo_OE_FE_DelayValue, value)
            End Set
        End Property
#End Region

    End Class

End Namespace
