' Stand-in for ACU_Controls.SlopeLimiterControl_7_1 (the maker's control library, not served by any registry), written
' from how src/ uses it: the slope limiter of SlopeLimiterControl without the lock flags, whose expert mode check box the
' forms may hide. The forms send it as FSPxxx_SlopeLimiter in the same layout.
Namespace ACU_Controls

    Public Class SlopeLimiterControl_7_1
        Inherits SlopeLimiterControl

        Public Sub New()
            HideLockFlags()
        End Sub

        Public Property pbchk_ExpertModeVisible As Boolean
            Get
                Return IsExpertModeCheckBoxShown()
            End Get
            Set(value As Boolean)
                ShowExpertModeCheckBox(value)
            End Set
        End Property

    End Class

End Namespace
