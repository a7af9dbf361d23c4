' Stand-in for ACU_Controls.InterlocklistControl of the maker's control library (not served by any registry): written
' from how src/ uses it (frm_SCMIIPortA, frm_Main, mod_XMLFileHandling). The older interlock list; the list itself is
' in InterlocklistControlBase.
Namespace ACU_Controls

    ''' <summary>The older interlock list: its own part is that each trip line box can be hidden.</summary>
    Public Class InterlocklistControl
        Inherits InterlocklistControlBase

        Public Property pbchk_InterlockConnectableToTripline1_Visible As Boolean
            Get
                Return GetTriplineCheckBoxVisible(0)
            End Get
            Set(value As Boolean)
                SetTriplineCheckBoxVisible(0, value)
            End Set
        End Property

        Public Property pbchk_InterlockConnectableToTripline2_Visible As Boolean
            Get
                Return GetTriplineCheckBoxVisible(1)
            End Get
            Set(value As Boolean)
                SetTriplineCheckBoxVisible(1, value)
            End Set
        End Property

        Public Property pbchk_InterlockConnectableToTripline3_Visible As Boolean
            Get
                Return GetTriplineCheckBoxVisible(2)
            End Get
            Set(value As Boolean)
                SetTriplineCheckBoxVisible(2, value)
            End Set
        End Property

        Public Property pbchk_InterlockConnectableToTripline4_Visible As Boolean
            Get
                Return GetTriplineCheckBoxVisible(3)
            End Get
            Set(value As Boolean)
                SetTriplineCheckBoxVisible(3, value)
            End Set
        End Property

    End Class

End Namespace
