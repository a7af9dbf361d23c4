' Stand-in for ZFC_PWM_Control of the ACU_Controls library (the maker's control library, not served by any
' registry), written from how src/ uses it: the PWM settings of the ZFC modules (FSP082 to FSP085), which the forms
' put into FSP data themselves. It holds and shows them and takes the user's input within the widths of their FSP
' fields. The threshold PWM stands under two names (pdWalterPWM_Thrs with pb_chk_WalterPWM_Enable, and
' pdZalviviaPWM_Thrs with pb_chk_ZalviviaPWM_Enable): the ZFC forms send both as FSP083, so they are one setting.
Namespace ACU_Controls

    ''' <summary>
    ''' PWM settings of a ZFC module: enable, on time, dead time, transistors in parallel, threshold PWM, soft
    ''' switching times and four correction factors.
    ''' </summary>
    Public Class ZFC_PWM_Control
        Inherits ParameterFieldsControl

#Region "Declarations"
        Private ReadOnly chk_PWM_Enable As CheckBox
        Private ReadOnly tbo_PWM_OnTime As TextBox
        Private ReadOnly tbo_DeadTime As TextBox
        Private ReadOnly chk_TrParallel As CheckBox
        Private ReadOnly chk_ThresholdPWM_Enable As CheckBox
        Private ReadOnly tbo_ThresholdPWM_Thrs As TextBox
        Private ReadOnly chk_SoftSwitching As CheckBox
        Private ReadOnly tbo_SoftSwitchOnTr_1 As TextBox
        Private ReadOnly tbo_SoftSwitchOnTr_2 As TextBox
        Private ReadOnly tbo_SoftSwitchOffTr As TextBox
        Private ReadOnly atbo_CorrFactor(3) As TextBox
#End Region

        Public Sub New()
            chk_PWM_Enable = AddSwitchField("PWM enable")
            tbo_PWM_OnTime = AddNumberField("On time", Function() 0, Function() &HFFFF)
            tbo_DeadTime = AddNumberField("Dead time", Function() 0, Function() &HFF)
            chk_TrParallel = AddSwitchField("Transistors parallel")
            chk_ThresholdPWM_Enable = AddSwitchField("Threshold PWM enable")
            tbo_ThresholdPWM_Thrs = AddNumberField("Threshold", Function() 0, Function() &HFFFF)
            chk_SoftSwitching = AddSwitchField("Soft switching")
            tbo_SoftSwitchOnTr_1 = AddNumberField("Soft switch on 1", Function() 0, Function() &HFF)
            tbo_SoftSwitchOnTr_2 = AddNumberField("Soft switch on 2", Function() 0, Function() &HFF)
            tbo_SoftSwitchOffTr = AddNumberField("Soft switch off", Function() 0, Function() &HFF)
            For i As Integer = 0 To 3
                atbo_CorrFactor(i) = AddNumberField("Correction factor " & (i + 1).ToString(), Function() 0, Function() &HFF)
            Next
        End Sub

#Region "Properties"
        Public Property pbPWM_Enable As Boolean
            Get
                Return chk_PWM_Enable.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_PWM_Enable, value)
            End Set
        End Property

        Public Property pdPWM_OnTime As Double
            Get
                Return GetNumber(tbo_PWM_OnTime)
            End Get
            Set(value As Double)
                SetNumber(tbo_PWM_OnTime, value)
            End Set
        End Property

        Public Property pdDeadTime As Double
            Get
                Return GetNumber(tbo_DeadTime)
            End Get
            Set(value As Double)
                SetNumber(tbo_DeadTime, value)
            End Set
        End Property

        Public Property pbTrParallel As Boolean
            Get
                Return chk_TrParallel.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_TrParallel, value)
            End Set
        End Property

        Public Property pb_chk_WalterPWM_Enable As Boolean
            Get
                Return chk_ThresholdPWM_Enable.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_ThresholdPWM_Enable, value)
            End Set
        End Property

        Public Property pb_chk_ZalviviaPWM_Enable As Boolean
            Get
                Return pb_chk_WalterPWM_Enable
            End Get
            Set(value As Boolean)
                pb_chk_WalterPWM_Enable = value
            End Set
        End Property

        Public Property pdWalterPWM_Thrs As Double
            Get
                Return GetNumber(tbo_ThresholdPWM_Thrs)
            End Get
            Set(value As Double)
                SetNumber(tbo_ThresholdPWM_Thrs, value)
            End Set
        End Property

        Public Property pdZalviviaPWM_Thrs As Double
            Get
                Return pdWalterPWM_Thrs
            End Get
            Set(value As Double)
                pdWalterPWM_Thrs = value
            End Set
        End Property

        Public Property pbSoftSwitching As Boolean
            Get
                Return chk_SoftSwitching.Checked
            End Get
            Set(value As Boolean)
                SetSwitch(chk_SoftSwitching, value)
            End Set
        End Property

        Public Property pdSoftSwitchOnTr_1 As Double
            Get
                Return GetNumber(tbo_SoftSwitchOnTr_1)
            End Get
            Set(value As Double)
                SetNumber(tbo_SoftSwitchOnTr_1, value)
            End Set
        End Property

        Public Property pdSoftSwitchOnTr_2 As Double
            Get
                Return GetNumber(tbo_SoftSwitchOnTr_2)
            End Get
            Set(value As Double)
                SetNumber(tbo_SoftSwitchOnTr_2, value)
            End Set
        End Property

        Public Property pdSoftSwitchOffTr As Double
            Get
                Return GetNumber(tbo_SoftSwitchOffTr)
            End Get
            Set(value As Double)
                SetNumber(tbo_SoftSwitchOffTr, value)
            End Set
        End Property

        Public Property pdCorrFactor_1 As Double
            Get
                Return GetNumber(atbo_CorrFactor(0))
            End Get
            Set(value As Double)
                SetNumber(atbo_CorrFactor(0), value)
            End Set
        End Property

        Public Property pdCorrFactor_2 As Double
            Get
                Return GetNumber(atbo_CorrFactor(1))
            End Get
            Set(value As Double)
                SetNumber(atbo_CorrFactor(1), value)
            End Set
        End Property

        Public Property pdCorrFactor_3 As Double
            Get
                Return GetNumber(atbo_CorrFactor(2))
            End Get
            Set(value As Double)
                SetNumber(atbo_CorrFactor(2), value)
            End Set
        End Property

        Public Property pdCorrFactor_4 As Double
            Get
                Return GetNumber(atbo_CorrFactor(3))
            End Get
            Set(value As Double)
                SetNumber(atbo_CorrFactor(3), value)
            End Set
        End Property
#End Region

    End Class

End Namespace
