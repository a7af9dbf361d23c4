' Stand-in for ACU_Controls.InterlocklistControlIII of the maker's control library (not served by any registry):
' src/ uses only its interlock type (frm_WICM_7_0.Designer.vb starts an interlock list's working type with it).
Namespace ACU_Controls

    ''' <summary>Holds the interlock types of the older interlock list.</summary>
    Public NotInheritable Class InterlocklistControlIII

        Private Sub New()
        End Sub

        Public Enum InterlockType
            ACUS_InterlockType = 0
        End Enum

    End Class

End Namespace
