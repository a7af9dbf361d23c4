' Stand-in for CoeffSelector_7_1 of the ACU_Controls library (the maker's control library, not served by any
' registry). src/ only names it where it joins the user-changed event of the library's controls to the form title
' (mod_Functions), and no form holds one; the coefficient selection itself is part of PIControllerControl_7_1.
Namespace ACU_Controls

    ''' <summary>
    ''' The coefficient selector: what src/ uses of it is the event of ACUControlBase.
    ''' </summary>
    Public Class CoeffSelector_7_1
        Inherits ACUControlBase

    End Class

End Namespace
