' Stand-in for TreshholdComparatorControl of the ACU_Controls library (the maker's control library, not served by
' any registry). src/ only names it where it joins the user-changed event of the library's controls to the form
' title (mod_Functions); the forms' threshold comparators (e.g. DegaussTreshholdComparatorControl) are
' ComparatorControls.
Namespace ACU_Controls

    ''' <summary>
    ''' The threshold comparator: what src/ uses of it is the event of ACUControlBase.
    ''' </summary>
    Public Class TreshholdComparatorControl
        Inherits ACUControlBase

    End Class

End Namespace
