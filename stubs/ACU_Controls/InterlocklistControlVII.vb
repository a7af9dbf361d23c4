' Stand-in for ACU_Controls.InterlocklistControlVII of the maker's control library (not served by any registry):
' written from how src/ uses it. The interlock list of the 7.0 modules; the list itself is in InterlocklistControlBase.
Namespace ACU_Controls

    ''' <summary>The 7.0 interlock list: its own part is the module controller lock list.</summary>
    Public Class InterlocklistControlVII
        Inherits InterlocklistControlBase

        ''' <summary>Adds the staged interlock to the list the module controller lock bit is chosen from.</summary>
        Public Sub AddNewInterlockToModulelControllerLockList()
            AddStagedToModuleControllerLockList()
        End Sub

    End Class

End Namespace
