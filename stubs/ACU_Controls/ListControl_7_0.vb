' Stand-in for ListControl_7_0 of the ACU_Controls library (the maker's control library, not served by any
' registry), written from how src/ uses it: the configuration file writer (mod_XMLFileHandling) stores each entry
' of its list as a bit name with its bit number. It holds the entries and shows them in a list.
Namespace ACU_Controls

    ''' <summary>
    ''' A list of named entries (bit names, the position is the bit number).
    ''' </summary>
    Public Class ListControl_7_0
        Inherits ACUControlBase

        Private ReadOnly lst_Entries As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
        Private lstEntries As New List(Of String)

        Public Sub New()
            Controls.Add(lst_Entries)
            lst_Entries.BringToFront()
        End Sub

        ''' <summary>The entries, in bit order.</summary>
        Public Property plstListControlEntries As List(Of String)
            Get
                Return lstEntries
            End Get
            Set(value As List(Of String))
                lstEntries = If(value, New List(Of String))
                lst_Entries.Items.Clear()
                lst_Entries.Items.AddRange(lstEntries.ToArray())
            End Set
        End Property

    End Class

End Namespace
