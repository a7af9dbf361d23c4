' Stand-in for ACU_Controls.FlickerFreeListBox of the maker's control library (not served by any registry): written
' from how src/ uses it (uc_MFULogbook, which draws the items in its DrawItem handler). A list box that paints through
' a double buffer, so that a list refilled often does not flicker.
Namespace ACU_Controls

    ''' <summary>A ListBox drawn double-buffered.</summary>
    Public Class FlickerFreeListBox
        Inherits ListBox

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

    End Class

End Namespace
