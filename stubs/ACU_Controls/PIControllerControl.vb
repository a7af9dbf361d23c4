' Stand-in for ACU_Controls.PIControllerControl (the maker's control library, not served by any registry), written from
' how src/ uses it: a PI controller's gains (P1, P2, I), output limits, the comparators that switch the P2 part, the
' I part and the static value output, and the live P, I and PI outputs. Its f_s... functions give the FSP data the
' forms send (controller limits, PI settings and comparator limits), laid out as the module decoders in src/ read it.
Namespace ACU_Controls

    Public Class PIControllerControl
        Inherits ACUControllerControlBase

#Region "Fields"
        Private ReadOnly chk_ExpertMode As CheckBox
        Private ReadOnly fld_UoMax As NumberField
        Private ReadOnly fld_UoMin As NumberField
        Private ReadOnly fld_P1 As NumberField
        Private ReadOnly fld_I As NumberField
        Private ReadOnly chk_IControllerSlow As CheckBox
        Private ReadOnly fld_P2 As NumberField
        Private ReadOnly mco_P2EnCompInputSel As ComboBox
        Private ReadOnly chk_P2PartComparatorActive As CheckBox
        Private ReadOnly fld_P2PartComparatorOn As NumberField
        Private ReadOnly fld_P2PartComparatorOff As NumberField
        Private ReadOnly chk_IPartDisableComparatorActive As CheckBox
        Private ReadOnly fld_IPartDisableComparatorOn As NumberField
        Private ReadOnly fld_IPartDisableComparatorOff As NumberField
        Private ReadOnly chk_StaticValueOutActive As CheckBox
        Private ReadOnly fld_StaticValueOutComparatorOn As NumberField
        Private ReadOnly fld_StaticValueOutComparatorOff As NumberField
        Private ReadOnly fld_PI_Out_P As NumberField
        Private ReadOnly fld_PI_Out_I As NumberField
        Private ReadOnly fld_PI_Out_PI As NumberField
        Private bExpertModeVisible As Boolean = True
        Private bP2PartSupported As Boolean = True
        Private bStaticValueOutComparatorEnable As Boolean = True
#End Region

        Public Sub New()
            chk_ExpertMode = AddFlagField("Expert mode")
            fld_UoMax = AddNumberField("Uo max [V]", "0.000")
            fld_UoMin = AddNumberField("Uo min [V]", "0.000")
            fld_P1 = AddGainField("P1 gain")
            fld_I = AddNumberField("I value", "0.###", False)
            fld_I.dMin = 0
            chk_IControllerSlow = AddFlagField("I controller slow")
            fld_P2 = AddGainField("P2 gain")
            mco_P2EnCompInputSel = AddChoiceField("P2 comparator input")
            chk_P2PartComparatorActive = AddFlagField("P2 part comparator active")
            fld_P2PartComparatorOn = AddNumberField("P2 comp. on [V]", "0.000")
            fld_P2PartComparatorOff = AddNumberField("P2 comp. off [V]", "0.000")
            chk_IPartDisableComparatorActive = AddFlagField("I part disable comparator active")
            fld_IPartDisableComparatorOn = AddNumberField("I disable on [V]", "0.000")
            fld_IPartDisableComparatorOff = AddNumberField("I disable off [V]", "0.000")
            chk_StaticValueOutActive = AddFlagField("Static value out active")
            fld_StaticValueOutComparatorOn = AddNumberField("Static out on [V]", "0.000")
            fld_StaticValueOutComparatorOff = AddNumberField("Static out off [V]", "0.000")
            fld_PI_Out_P = AddLiveField("P output [V]")
            fld_PI_Out_I = AddLiveField("I output [V]")
            fld_PI_Out_PI = AddLiveField("PI output [V]")
            AddHandler chk_ExpertMode.CheckedChanged, Sub() ShowRows()
            ShowRows()
        End Sub

        ''' <summary>A gain with 20 fractional bits, as the 32-bit signed field holds it.</summary>
        Protected Function AddGainField(ByVal sCaption As String) As NumberField
            Dim fld As NumberField = AddNumberField(sCaption, "0.000###", False)
            fld.dMin = -2048
            fld.dMax = 2047.999999
            Return fld
        End Function

        ''' <summary>A value the module reports; the user does not edit it.</summary>
        Protected Function AddLiveField(ByVal sCaption As String) As NumberField
            Dim fld As NumberField = AddNumberField(sCaption, "0.000")
            fld.tbo.ReadOnly = True
            Return fld
        End Function

        ''' <summary>
        ''' The comparator and P2 rows are expert settings: they show while expert mode is on, or always where the form
        ''' hides the expert mode check box. The P2 rows need a P2 part, the static value rows need that comparator.
        ''' </summary>
        Protected Overridable Sub ShowRows()
            Dim bExpert As Boolean = chk_ExpertMode.Checked OrElse Not bExpertModeVisible
            ShowRow(chk_ExpertMode, bExpertModeVisible)
            For Each ctrl As Control In New Control() {fld_P2.tbo, mco_P2EnCompInputSel, chk_P2PartComparatorActive, fld_P2PartComparatorOn.tbo, fld_P2PartComparatorOff.tbo}
                ShowRow(ctrl, bExpert AndAlso bP2PartSupported)
            Next
            For Each ctrl As Control In New Control() {chk_IPartDisableComparatorActive, fld_IPartDisableComparatorOn.tbo, fld_IPartDisableComparatorOff.tbo}
                ShowRow(ctrl, bExpert)
            Next
            For Each ctrl As Control In New Control() {chk_StaticValueOutActive, fld_StaticValueOutComparatorOn.tbo, fld_StaticValueOutComparatorOff.tbo}
                ShowRow(ctrl, bExpert AndAlso bStaticValueOutComparatorEnable)
            Next
        End Sub

#Region "Properties: what the forms may see"
        Public Property pbchk_ExpertMode As Boolean
            Get
                Return chk_ExpertMode.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_ExpertMode, value)
            End Set
        End Property

        Public Property pbchk_ExpertMode_Visible As Boolean
            Get
                Return bExpertModeVisible
            End Get
            Set(value As Boolean)
                bExpertModeVisible = value
                ShowRows()
            End Set
        End Property

        Public Property pbP2PartSupported As Boolean
            Get
                Return bP2PartSupported
            End Get
            Set(value As Boolean)
                bP2PartSupported = value
                ShowRows()
            End Set
        End Property

        Public Property pbStaticValueOutComparatorEnable As Boolean
            Get
                Return bStaticValueOutComparatorEnable
            End Get
            Set(value As Boolean)
                bStaticValueOutComparatorEnable = value
                ShowRows()
            End Set
        End Property
#End Region

#Region "Properties: settings"
        Public Property pdUoMaxValue As Double
            Get
                Return fld_UoMax.Value
            End Get
            Set(value As Double)
                fld_UoMax.Value = value
            End Set
        End Property

        Public Property pdUoMinValue As Double
            Get
                Return fld_UoMin.Value
            End Get
            Set(value As Double)
                fld_UoMin.Value = value
            End Set
        End Property

        Public Property pdP1Value As Double
            Get
                Return fld_P1.Value
            End Get
            Set(value As Double)
                fld_P1.Value = value
            End Set
        End Property

        Public Property pdIValue As Double
            Get
                Return fld_I.Value
            End Get
            Set(value As Double)
                fld_I.Value = value
            End Set
        End Property

        Public Property pbIControllerSlowActive As Boolean
            Get
                Return chk_IControllerSlow.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_IControllerSlow, value)
            End Set
        End Property

        Public Property pdP2Value As Double
            Get
                Return fld_P2.Value
            End Get
            Set(value As Double)
                fld_P2.Value = value
            End Set
        End Property

        Public ReadOnly Property p_mco_P2EnCompInputSel_Items As ComboBox.ObjectCollection
            Get
                Return mco_P2EnCompInputSel.Items
            End Get
        End Property

        Public Property pi_mco_P2EnCompInputSel_SelectedIndex As Integer
            Get
                Return mco_P2EnCompInputSel.SelectedIndex
            End Get
            Set(value As Integer)
                SetChoice(mco_P2EnCompInputSel, value)
            End Set
        End Property

        Public Property ps_mco_P2EnCompInputSel_SelectedItem As String
            Get
                Return If(mco_P2EnCompInputSel.SelectedItem Is Nothing, Nothing, mco_P2EnCompInputSel.SelectedItem.ToString)
            End Get
            Set(value As String)
                SetChoice(mco_P2EnCompInputSel, If(value Is Nothing, -1, mco_P2EnCompInputSel.Items.IndexOf(value)))
            End Set
        End Property

        Public Property pbP2PartComparatorActive As Boolean
            Get
                Return chk_P2PartComparatorActive.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_P2PartComparatorActive, value)
            End Set
        End Property

        Public Property pdP2PartComparatorOnThreshold As Double
            Get
                Return fld_P2PartComparatorOn.Value
            End Get
            Set(value As Double)
                fld_P2PartComparatorOn.Value = value
            End Set
        End Property

        Public Property pdP2PartComparatorOffThreshold As Double
            Get
                Return fld_P2PartComparatorOff.Value
            End Get
            Set(value As Double)
                fld_P2PartComparatorOff.Value = value
            End Set
        End Property

        Public Property pbIPartDisableComparatorActive As Boolean
            Get
                Return chk_IPartDisableComparatorActive.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_IPartDisableComparatorActive, value)
            End Set
        End Property

        Public Property pdIPartDisableComparatorOnThreshold As Double
            Get
                Return fld_IPartDisableComparatorOn.Value
            End Get
            Set(value As Double)
                fld_IPartDisableComparatorOn.Value = value
            End Set
        End Property

        Public Property pdIPartDisableComparatorOffThreshold As Double
            Get
                Return fld_IPartDisableComparatorOff.Value
            End Get
            Set(value As Double)
                fld_IPartDisableComparatorOff.Value = value
            End Set
        End Property

        Public Property pbStaticValueOutActive As Boolean
            Get
                Return chk_StaticValueOutActive.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_StaticValueOutActive, value)
            End Set
        End Property

        Public Property pdStaticValueOutComparatorOnThreshold As Double
            Get
                Return fld_StaticValueOutComparatorOn.Value
            End Get
            Set(value As Double)
                fld_StaticValueOutComparatorOn.Value = value
            End Set
        End Property

        Public Property pdStaticValueOutComparatorOffThreshold As Double
            Get
                Return fld_StaticValueOutComparatorOff.Value
            End Get
            Set(value As Double)
                fld_StaticValueOutComparatorOff.Value = value
            End Set
        End Property
#End Region

#Region "Properties: live outputs"
        Public Property pdPI_Out_P_Value As Double
            Get
                Return fld_PI_Out_P.Value
            End Get
            Set(value As Double)
                fld_PI_Out_P.Value = value
            End Set
        End Property

        Public Property pdPI_Out_I_Value As Double
            Get
                Return fld_PI_Out_I.Value
            End Get
            Set(value As Double)
                fld_PI_Out_I.Value = value
            End Set
        End Property

        Public Property pdPI_Out_PI_Value As Double
            Get
                Return fld_PI_Out_PI.Value
            End Get
            Set(value As Double)
                fld_PI_Out_PI.Value = value
            End Set
        End Property
#End Region

#Region "FSP data"
        ''' <summary>Output limits: upper, then lower, 24 bits each.</summary>
        Public Function f_sPI_ControllerUoLimits() As String
            Return f_sAnalog24Bits(pdUoMaxValue) & f_sAnalog24Bits(pdUoMinValue)
        End Function

        ''' <summary>
        ''' PI settings: a flag byte (bit 0 slow I controller, bit 1 I part disable comparator active), then I, P2 and P1
        ''' with 20 fractional bits each. I is held in units of 100000 (10 with the slow I controller), as the decoders
        ''' scale it back.
        ''' </summary>
        Public Function f_sPI_ControllerSettings() As String
            Dim iFlags As Integer = If(pbIControllerSlowActive, 1, 0) Or If(pbIPartDisableComparatorActive, 2, 0)
            Dim dIScale As Double = If(pbIControllerSlowActive, 10, 100000)
            Return iFlags.ToString("X2") & f_sGain32Bits(pdIValue / dIScale) & f_sGain32Bits(pdP2Value) & f_sGain32Bits(pdP1Value)
        End Function

        ''' <summary>I part disable comparator: off threshold, then on threshold, 24 bits each.</summary>
        Public Function f_sI_DisableComparatorThresholds() As String
            Return f_sAnalog24Bits(pdIPartDisableComparatorOffThreshold) & f_sAnalog24Bits(pdIPartDisableComparatorOnThreshold)
        End Function

        ''' <summary>P2 part enable comparator: off threshold, then on threshold, 24 bits each.</summary>
        Public Function f_sP2_EnableComparatorThresholds() As String
            Return f_sAnalog24Bits(pdP2PartComparatorOffThreshold) & f_sAnalog24Bits(pdP2PartComparatorOnThreshold)
        End Function

        ''' <summary>Static value output comparator: off threshold, then on threshold, 24 bits each.</summary>
        Public Function f_sStaticValue_ComparatorThresholds() As String
            Return f_sAnalog24Bits(pdStaticValueOutComparatorOffThreshold) & f_sAnalog24Bits(pdStaticValueOutComparatorOnThreshold)
        End Function
#End Region

    End Class

End Namespace
