' Stand-in for ACU_Controls.UdCorrectionControl (the maker's control library, not served by any registry), written from
' how src/ uses it: the correction of a controller output by the measured DC-link voltage Ud, with the Ud value of the
' module and the nominal Ud, the output limits and the live value of the corrected output. The forms send the two Ud
' values after their own flag byte (FSPxxx_UdCorrection...) and the limits as FSPxxx_UdCorrection_Limits.
Namespace ACU_Controls

    Public Class UdCorrectionControl
        Inherits ACUControllerControlBase

        Private ReadOnly chk_UdCorrectionActive As CheckBox
        Private ReadOnly fld_UdModule As NumberField
        Private ReadOnly fld_UdNominal As NumberField
        Private ReadOnly fld_UoMax As NumberField
        Private ReadOnly fld_UoMin As NumberField

        Public Sub New()
            chk_UdCorrectionActive = AddFlagField("Ud correction active")
            fld_UdModule = AddNumberField("Ud module value [V]", "0.000")
            fld_UdNominal = AddNumberField("Ud nominal voltage [V]", "0.000")
            fld_UoMax = AddNumberField("Max. value [V]", "0.000")
            fld_UoMin = AddNumberField("Min. value [V]", "0.000")
        End Sub

#Region "Properties"
        Public Property pbUdCorrectionActive As Boolean
            Get
                Return chk_UdCorrectionActive.Checked
            End Get
            Set(value As Boolean)
                SetFlag(chk_UdCorrectionActive, value)
            End Set
        End Property

        Public Property pdUdModuleValue As Double
            Get
                Return fld_UdModule.Value
            End Get
            Set(value As Double)
                fld_UdModule.Value = value
            End Set
        End Property

        Public Property pdUdNominalValue As Double
            Get
                Return fld_UdNominal.Value
            End Get
            Set(value As Double)
                fld_UdNominal.Value = value
            End Set
        End Property

        Public Property pUdNominalValueLabelText As String
            Get
                Return fld_UdNominal.lbl.Text
            End Get
            Set(value As String)
                fld_UdNominal.lbl.Text = value
            End Set
        End Property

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
#End Region

#Region "FSP data"
        ''' <summary>The nominal Ud, then the module's Ud, 24 bits each.</summary>
        Public Function f_sFSPxxx_UdCorrectionValues() As String
            Return f_sAnalog24Bits(pdUdNominalValue) & f_sAnalog24Bits(pdUdModuleValue)
        End Function

        ''' <summary>Upper limit, then lower limit, 24 bits each.</summary>
        Public Function f_sFSPxxx_MinMaxValue_24Bits() As String
            Return f_sAnalog24Bits(pdUoMaxValue) & f_sAnalog24Bits(pdUoMinValue)
        End Function
#End Region

    End Class

End Namespace
