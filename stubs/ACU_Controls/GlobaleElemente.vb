' Stand-in for GlobaleElemente of the ACU_Controls library (the maker's control library, not served by any
' registry): what src/ calls of it is the text of an interlock list's interlock type, which the main window puts
' into its interlock overview and the configuration file holds as piInterlockType.
Namespace ACU_Controls

    ''' <summary>
    ''' Functions the controls of the library share.
    ''' </summary>
    Public NotInheritable Class GlobaleElemente

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The name of an interlock type (e_InterlockType), for a number the enumeration doesn't name the number
        ''' itself.
        ''' </summary>
        Public Shared Function f_sConvertInterlockFormTypeToString(ByVal iInterlockType As Integer) As String
            Dim oInterlockType As Object = [Enum].ToObject(GetType(e_InterlockType), iInterlockType)
            If [Enum].IsDefined(GetType(e_InterlockType), oInterlockType) Then Return oInterlockType.ToString()
            Return iInterlockType.ToString()
        End Function

    End Class

End Namespace
