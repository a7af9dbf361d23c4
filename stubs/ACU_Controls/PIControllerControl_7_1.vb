' Stand-in for ACU_Controls.PIControllerControl_7_1 (the maker's control library, not served by any registry), written
' from how src/ uses it: the PI controller of PIControllerControl with a coefficient selector (five P1/I coefficient
' pairs, chosen by four comparators on the controller input) and a logic-combined P2 comparator. The forms send the
' coefficients as FSP098_Selectable_KikP1 and the comparator thresholds as FSP099_Selectable_KikP1Thresholds.
Namespace ACU_Controls

    Public Class PIControllerControl_7_1
        Inherits PIControllerControl

#Region "Fields"
        Private ReadOnly chk_P2PartComparatorActive_LogicCombined As CheckBox
        Private ReadOnly fld_P2PartComparatorOn_LogicCombined As NumberField
        Private ReadOnly fld_P2PartComparatorOff_LogicCombined As NumberField
        Private ReadOnly chk_CoeffSel_EnableCoeffSel As CheckBox
        Private ReadOnly fld_CompOnThr(3) As NumberField
        Private ReadOnly fld_CompOffThr(3) As NumberField
        Private ReadOnly fld_kP1(4) As NumberField
        Private ReadOnly fld_kI(4) As NumberField
        Private bP2LogicCombinedComparatorEnable As Boolean = True
        Private bCoeffSelectorImplemented As Boolean = True
#End Region

        Public Sub New()
            chk_P2PartComparatorActive_LogicCombined = AddFlagField("P2 logic comb. comparator active")
            fld_P2PartComparatorOn_LogicCombined = AddNumberField("P2 comb. on [V]", "0.000")
            fld_P2PartComparatorOff_LogicCombined = AddNumberField("P2 comb. off [V]", "0.000")
            chk_CoeffSel_EnableCoeffSel = AddFlagField("Coefficient selector enabled")
            For i As Integer = 0 To 3
                fld_CompOnThr(i) = AddNumberField("Comp. " & (i + 1) & " on [V]", "0.000")
                fld_CompOffThr(i) = AddNumberField("Comp. " & (i + 1) & " off [V]", "0.000")
            Next
            For i As Integer = 0 To 4
                fld_kP1(i) = AddGainField("kP1 " & (i + 1))
                fld_kI(i) = AddNumberField("kI " & (i + 1), "0.###", False)
                fld_kI(i).dMin = 0
            Next
            ShowRows()
        End Sub

        ''' <summary>Adds the logic-combined comparator rows and the coefficient selector rows to what the base shows.</summary>
        Protected Overrides Sub ShowRows()
            MyBase.ShowRows()
            ' The base constructor shows its rows before these fields exist.
            If chk_CoeffSel_EnableCoeffSel Is Nothing Then Return
            For Each ctrl As Control In New Control() {chk_P2PartComparatorActive_LogicCombined, fld_P2PartComparatorOn_LogicCombined.tbo, fld_P2PartComparatorOff_LogicCombined.tbo}
                ShowRow(ctrl, bP2LogicCombinedComparatorEnable)
            Next
            ShowRow(chk_CoeffSel_EnableCoeffSel, bCoeffSelectorImplemented)
            For Each fldGroup As NumberField() In New NumberField()() {fld_CompOnThr, fld_CompOffThr, fld_kP1, fld_kI}
                For Each fld As NumberField In fldGroup
                    ShowRow(fld, bCoeffSelectorImplemented)
                Next
            Next
        End Sub

#Region "Properties: what the forms may see"
        Public Property pbP2LogicCombinedComparatorEnable As Boolean
            Get
                Return bP2LogicCombinedComparatorEnable
            End Get
            Set(value As Boolean)
                bP2LogicCombinedComparatorEnable = value
                ShowRows()
            End Set
        End Property

        Public Property pbCoeffSelectorImplemented As Boolean
            Get
                Return bCoeffSelectorImplemented
            End Get
            Set(value As Boolean)
                bCoeffSelectorImplemented = value
                ShowRows()
            End Set
        End Property
#End Region

#Region "Properties: logic-combined P2 comparator"
        Public Property pbP2PartComparatorActive_LogicCombined As Boolean
            Get
                Return chk_P2PartComparatorActive_LogicCombined.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_P2PartComparatorActive_LogicCombined, value)
            End Set
        End Property

        Public Property pdP2PartComparatorOnThreshold_LogicCombined As Double
            Get
                Return fld_P2PartComparatorOn_LogicCombined.Value
            End Get
            Set(value As Double)
                fld_P2PartComparatorOn_LogicCombined.Value = value
            End Set
        End Property

        Public Property pdP2PartComparatorOffThreshold_LogicCombined As Double
            Get
                Return fld_P2PartComparatorOff_LogicCombined.Value
            End Get
            Set(value As Double)
                fld_P2PartComparatorOff_LogicCombined.Value = value
            End Set
        End Property
#End Region

#Region "Properties: coefficient selector"
        Public Property pbCoeffSelchk_EnableCoeffSel As Boolean
            Get
                Return chk_CoeffSel_EnableCoeffSel.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_CoeffSel_EnableCoeffSel, value)
            End Set
        End Property

        Public Property pdCoeffSel_comp1_OnThr As Double
            Get
                Return fld_CompOnThr(0).Value
            End Get
            Set(value As Double)
                fld_CompOnThr(0).Value = value
            End Set
        End Property

        Public Property pdCoeffSel_comp1_OffThr As Double
            Get
                Return fld_CompOffThr(0).Value
            End Get
            Set(value As Double)
                fld_CompOffThr(0).Value = value
            End Set
        End Property

        Public Property pdCoeffSel_comp2_OnThr As Double
            Get
                Return fld_CompOnThr(1).Value
            End Get
            Set(value As Double)
                fld_CompOnThr(1).Value = value
            End Set
        End Property

        Public Property pdCoeffSel_comp2_OffThr As Double
            Get
                Return fld_CompOffThr(1).Value
            End Get
            Set(value As Double)
                fld_CompOffThr(1).Value = value
            End Set
        End Property

        Public Property pdCoeffSel_comp3_OnThr As Double
            Get
                Return fld_CompOnThr(2).Value
            End Get
            Set(value As Double)
                fld_CompOnThr(2).Value = value
            End Set
        End Property

        Public Property pdCoeffSel_comp3_OffThr As Double
            Get
                Return fld_CompOffThr(2).Value
            End Get
            Set(value As Double)
                fld_CompOffThr(2).Value = value
            End Set
        End Property

        Public Property pdCoeffSel_comp4_OnThr As Double
            Get
                Return fld_CompOnThr(3).Value
            End Get
            Set(value As Double)
                fld_CompOnThr(3).Value = value
            End Set
        End Property

        Public Property pdCoeffSel_comp4_OffThr As Double
            Get
                Return fld_CompOffThr(3).Value
            End Get
            Set(value As Double)
                fld_CompOffThr(3).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkP1_1_Value As Double
            Get
                Return fld_kP1(0).Value
            End Get
            Set(value As Double)
                fld_kP1(0).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkP1_2_Value As Double
            Get
                Return fld_kP1(1).Value
            End Get
            Set(value As Double)
                fld_kP1(1).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkP1_3_Value As Double
            Get
                Return fld_kP1(2).Value
            End Get
            Set(value As Double)
                fld_kP1(2).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkP1_4_Value As Double
            Get
                Return fld_kP1(3).Value
            End Get
            Set(value As Double)
                fld_kP1(3).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkP1_5_Value As Double
            Get
                Return fld_kP1(4).Value
            End Get
            Set(value As Double)
                fld_kP1(4).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkI_1_Value As Double
            Get
                Return fld_kI(0).Value
            End Get
            Set(value As Double)
                fld_kI(0).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkI_2_Value As Double
            Get
                Return fld_kI(1).Value
            End Get
            Set(value As Double)
                fld_kI(1).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkI_3_Value As Double
            Get
                Return fld_kI(2).Value
            End Get
            Set(value As Double)
                fld_kI(2).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkI_4_Value As Double
            Get
                Return fld_kI(3).Value
            End Get
            Set(value As Double)
                fld_kI(3).Value = value
            End Set
        End Property

        Public Property pdCoeffSelkI_5_Value As Double
            Get
                Return fld_kI(4).Value
            End Get
            Set(value As Double)
                fld_kI(4).Value = value
            End Set
        End Property
#End Region

#Region "FSP data"
        ''' <summary>
        ''' The selectable coefficients: a flag byte (bit 0 selector enabled), then the five P1 coefficients and the five I
        ''' coefficients, each in the 32-bit form of the PI settings (20 fractional bits, I in units of 100000).
        ''' </summary>
        Public Function f_sPI_Controller_CoeffSel() As String
            Dim sData As String = If(pbCoeffSelchk_EnableCoeffSel, "01", "00")
            For Each fld As NumberField In fld_kP1
                sData &= f_sGain32Bits(fld.Value)
            Next
            For Each fld As NumberField In fld_kI
                sData &= f_sGain32Bits(fld.Value / 100000)
            Next
            Return sData
        End Function

        ''' <summary>The selector's four comparators in order, each off threshold then on threshold, 24 bits each.</summary>
        Public Function f_sPI_Controller_CoeffSelThrs() As String
            Dim sData As String = ""
            For i As Integer = 0 To 3
                sData &= f_sAnalog24Bits(fld_CompOffThr(i).Value) & f_sAnalog24Bits(fld_CompOnThr(i).Value)
            Next
            Return sData
        End Function
#End Region

    End Class

End Namespace
