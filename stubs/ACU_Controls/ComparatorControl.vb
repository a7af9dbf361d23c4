' Stand-in for ACU_Controls.ComparatorControl (the maker's control library, not served by any registry), written from
' how src/ uses it: a comparator with an on and an off threshold and an activation check box. The forms send its
' thresholds as FSPxxx_ComparatorLimits; the module decoders read the off threshold first, then the on threshold.
Namespace ACU_Controls

    Public Class ComparatorControl
        Inherits ACUControllerControlBase

        Private ReadOnly chk_ComparatorActivated As CheckBox
        Private ReadOnly fld_OnThreshold As NumberField
        Private ReadOnly fld_OffThreshold As NumberField

        Public Sub New()
            chk_ComparatorActivated = AddFlagField("Comparator activated")
            fld_OnThreshold = AddNumberField("On threshold [V]", "0.000")
            fld_OffThreshold = AddNumberField("Off threshold [V]", "0.000")
        End Sub

#Region "Properties"
        Public Property pbchk_ComparatorActivated As Boolean
            Get
                Return chk_ComparatorActivated.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_ComparatorActivated, value)
            End Set
        End Property

        Public Property pdComparatorOnThreshold As Double
            Get
                Return fld_OnThreshold.Value
            End Get
            Set(value As Double)
                fld_OnThreshold.Value = value
            End Set
        End Property

        Public Property pdComparatorOffThreshold As Double
            Get
                Return fld_OffThreshold.Value
            End Get
            Set(value As Double)
                fld_OffThreshold.Value = value
            End Set
        End Property

        Public Property psComparatorOnThresholdLabelText As String
            Get
                Return fld_OnThreshold.lbl.Text
            End Get
            Set(value As String)
                fld_OnThreshold.lbl.Text = value
            End Set
        End Property

        Public Property psComparatorOffThresholdLabelText As String
            Get
                Return fld_OffThreshold.lbl.Text
            End Get
            Set(value As String)
                fld_OffThreshold.lbl.Text = value
            End Set
        End Property
#End Region

        ''' <summary>Off threshold, then on threshold, 24 bits each.</summary>
        Public Function f_sFSPxxx_ComparatorLimits() As String
            Return f_sAnalog24Bits(pdComparatorOffThreshold) & f_sAnalog24Bits(pdComparatorOnThreshold)
        End Function

    End Class

End Namespace
