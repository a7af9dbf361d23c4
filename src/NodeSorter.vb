' Orders tree nodes by text length first, then by a culture-sensitive string comparison, so
' shorter labels always come first.
Imports System
Imports System.Collections
Imports System.Windows.Forms

Namespace Power_Config_Advanced
Public Class NodeSorter
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim tx As TreeNode = x
        Dim ty As TreeNode = y
        ' For example, "B" sorts before "AA" because the lengths give 1 - 2, a negative result.
        If tx.Text.Length <> ty.Text.Length Then
            Return tx.Text.Length - ty.Text.Length
        Else
            Return String.Compare(tx.Text, ty.Text)
        End If
    End Function
End Class
End Namespace
