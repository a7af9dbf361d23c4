' Stand-in for TS1MU1SetValGenControl of the ACU_Controls library (the maker's control library, not served by any
' registry), written from how src/ uses it: the set value generator with sample and hold of the TS1MU1 modules.
' It holds the set value source and the value to sample (lists the forms fill), and the on/off thresholds of the
' actual current and delta current comparators, which it gives as the FSP061 data.
Namespace ACU_Controls

    ''' <summary>
    ''' Set value generator: set value source, value to sample and two comparators (actual current, delta current).
    ''' </summary>
    Public Class TS1MU1SetValGenControl
        Inherits ParameterFieldsControl

#Region "Declarations"
        Private ReadOnly cbo_mco_FSPSetValueSel As ComboBox
        Private ReadOnly cbo_mco_Val2Sample As ComboBox
        Private ReadOnly chk_ActVal_IComparatorActive As CheckBox
        Private ReadOnly tbo_ActVal_IComparatorOnThreshold As TextBox
        Private ReadOnly tbo_ActVal_IComparatorOffThreshold As TextBox
        Private ReadOnly chk_DeltaIComparatorActive As CheckBox
        Private ReadOnly tbo_DeltaIComparatorOnThreshold As TextBox
        Private ReadOnly tbo_DeltaIComparatorOffThreshold As TextBox

        Public Property pdMaxVoltValue As Double = 11
        Public Property pdMinVoltValue As Double = -11
#End Region

        Public Sub New()
            cbo_mco_FSPSetValueSel = AddChoiceField("Set value")
            cbo_mco_Val2Sample = AddChoiceField("Value to sample")
            chk_ActVal_IComparatorActive = AddSwitchField("Actual current comparator")
            tbo_ActVal_IComparatorOnThreshold = AddNumberField("On thresh.", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_ActVal_IComparatorOffThreshold = AddNumberField("Off thresh.", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            chk_DeltaIComparatorActive = AddSwitchField("Delta current comparator")
            tbo_DeltaIComparatorOnThreshold = AddNumberField("On thresh.", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            tbo_DeltaIComparatorOffThreshold = AddNumberField("Off thresh.", Function() pdMinVoltValue, Function() pdMaxVoltValue)
            SetSwitch(chk_ActVal_IComparatorActive, True)
            SetSwitch(chk_DeltaIComparatorActive, True)
            ' A comparator switched off keeps its thresholds but takes no input for them.
            AddHandler chk_ActVal_IComparatorActive.CheckedChanged, Sub() ShowComparatorsActive()
            AddHandler chk_DeltaIComparatorActive.CheckedChanged, Sub() ShowComparatorsActive()
        End Sub

        Private Sub ShowComparatorsActive()
            tbo_ActVal_IComparatorOnThreshold.Enabled = chk_ActVal_IComparatorActive.Checked
            tbo_ActVal_IComparatorOffThreshold.Enabled = chk_ActVal_IComparatorActive.Checked
            tbo_DeltaIComparatorOnThreshold.Enabled = chk_DeltaIComparatorActive.Checked
            tbo_DeltaIComparatorOffThreshold.Enabled = chk_DeltaIComparatorActive.Checked
        End Sub

#Region "Selections"
        Public ReadOnly Property pcbo_mco_FSPSetValueSel_Items As ComboBox.ObjectCollection
            Get
                Return cbo_mco_FSPSetValueSel.Items
            End Get
        End Property

        Public ReadOnly Property pcbo_mco_Val2Sample_Items As ComboBox.ObjectCollection
            Get
                Return cbo_mco_Val2Sample.Items
            End Get
        End Property

        Public Property pi_mco_FSPSetValueSel_SelectedIndex As Integer
            Get
                Return cbo_mco_FSPSetValueSel.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_mco_FSPSetValueSel, value)
            End Set
        End Property

        Public Property pi_mco_Val2Sample_SelectedIndex As Integer
            Get
                Return cbo_mco_Val2Sample.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(cbo_mco_Val2Sample, value)
            End Set
        End Property

        Public ReadOnly Property ps_mco_FSPSetValueSel_SelectedItem As String
            Get
                Return GetChoiceItem(cbo_mco_FSPSetValueSel)
            End Get
        End Property

        Public ReadOnly Property ps_mco_Val2Sample_SelectedItem As String
            Get
                Return GetChoiceItem(cbo_mco_Val2Sample)
            End Get
        End Property
#End Region

#Region "Comparators"
        ''' <summary>Shows or hides the on/off switch of the actual current comparator.</summary>
        Public Property pbActVal_IComparatorActiveVisible As Boolean
            Get
                Return chk_ActVal_IComparatorActive.Visible
            End Get
            Set(value As Boolean)
                chk_ActVal_IComparatorActive.Visible = value
            End Set
        End Property

        ''' <summary>Shows or hides the on/off switch of the delta current comparator.</summary>
        Public Property pbDeltaIComparatorActiveVisible As Boolean
            Get
                Return chk_DeltaIComparatorActive.Visible
            End Get
            Set(value As Boolean)
                chk_DeltaIComparatorActive.Visible = value
            End Set
        End Property

        Public Property pdActVal_IComparatorOnThreshold As Double
            Get
                Return GetNumber(tbo_ActVal_IComparatorOnThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_ActVal_IComparatorOnThreshold, value)
            End Set
        End Property

        Public Property pdActVal_IComparatorOffThreshold As Double
            Get
                Return GetNumber(tbo_ActVal_IComparatorOffThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_ActVal_IComparatorOffThreshold, value)
            End Set
        End Property

        Public Property pdDeltaIComparatorOnThreshold As Double
            Get
                Return GetNumber(tbo_DeltaIComparatorOnThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_DeltaIComparatorOnThreshold, value)
            End Set
        End Property

        Public Property pdDeltaIComparatorOffThreshold As Double
            Get
                Return GetNumber(tbo_DeltaIComparatorOffThreshold)
            End Get
            Set(value As Double)
                SetNumber(tbo_DeltaIComparatorOffThreshold, value)
            End Set
        End Property

        Public Property psActVal_IOnThrLabelText As String
            Get
                Return FieldLabel(tbo_ActVal_IComparatorOnThreshold).Text
            End Get
            Set(value As String)
                FieldLabel(tbo_ActVal_IComparatorOnThreshold).Text = value
            End Set
        End Property

        Public Property psActVal_IOffThrLabelText As String
            Get
                Return FieldLabel(tbo_ActVal_IComparatorOffThreshold).Text
            End Get
            Set(value As String)
                FieldLabel(tbo_ActVal_IComparatorOffThreshold).Text = value
            End Set
        End Property

        Public Property psDeltaIOnThrLabelText As String
            Get
                Return FieldLabel(tbo_DeltaIComparatorOnThreshold).Text
            End Get
            Set(value As String)
                FieldLabel(tbo_DeltaIComparatorOnThreshold).Text = value
            End Set
        End Property

        Public Property psDeltaIOffThrLabelText As String
            Get
                Return FieldLabel(tbo_DeltaIComparatorOffThreshold).Text
            End Get
            Set(value As String)
                FieldLabel(tbo_DeltaIComparatorOffThreshold).Text = value
            End Set
        End Property

        ''' <summary>
        ''' FSP061 data: on and off threshold of the actual current comparator, then on and off threshold of the
        ''' delta current comparator, each a 24-bit voltage of 6 hex digits.
        ''' </summary>
        Public Function f_sS_H_CompThrs() As String
            Return f_sVoltToHex(pdActVal_IComparatorOnThreshold, 6) & f_sVoltToHex(pdActVal_IComparatorOffThreshold, 6) &
                   f_sVoltToHex(pdDeltaIComparatorOnThreshold, 6) & f_sVoltToHex(pdDeltaIComparatorOffThreshold, 6)
        End Function
#End Region

    End Class

End Namespace
