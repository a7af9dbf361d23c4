' Groups a combo box item text, a user control and a list of label strings into one object with
' read-only fields.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Environment

Namespace Power_Config_Advanced


    Class MultiDimList

        Friend Readonly sComboBoxItem As String
        Friend Readonly uc_DS_Filter_x As UserControl
        Friend Readonly lstLabeling As List(Of String)


        ''' <summary>
        ''' Stores each argument as given, so the caller and this object share the same list.
        ''' </summary>
        Friend Sub New(sComboBoxItem As String, uc_DS_Filter_x As UserControl, lstLabeling As List(Of String))
            Me.sComboBoxItem = sComboBoxItem
            Me.uc_DS_Filter_x = uc_DS_Filter_x
            Me.lstLabeling = lstLabeling
        End Sub

    End Class

End Namespace
