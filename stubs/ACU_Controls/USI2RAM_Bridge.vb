' Stand-in for ACU_Controls.USI2RAM_Bridge of the maker's control library (not served by any registry): written from
' how src/ uses it (frm_ADCII_7_1, mod_XMLFileHandling). A table of 32-bit data words (hex) for the module's
' USI-to-RAM bridge register: the user edits the words, the form has them written into the register, and the words
' the module reports for that register are added to the table.
Namespace ACU_Controls

    ''' <summary>Table of the bridge's data words; one word (eight hex digits) a row.</summary>
    Public Class USI2RAM_Bridge
        Inherits ACUControlBase

        Public Event evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As USICommunication)

        Private Const ciHexDigitsPerWord As Integer = 8
        Private Const csColumnSeparator As String = ";"
        Private Const csRowSeparator As String = "|"

        Private ReadOnly dgv_Data As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = True}
        Private ReadOnly tblData As New System.Data.DataTable("USI2RAM_Bridge")

        Public Property piParentUSINr As Integer = -1
        Public Property piParentModuleNr As Integer = -1
        ''' <summary>The bridge's register, e.g. "FSP078_USI2RAM_Bridge".</summary>
        Public Property psFSPXXX_USI2RAM As String = ""

        Public Sub New()
            tblData.Columns.Add("Nr", GetType(Integer))
            tblData.Columns.Add("Data (hex)", GetType(String))
            dgv_Data.DataSource = tblData
            Controls.Add(dgv_Data)
            dgv_Data.BringToFront()
            AddHandler tblData.ColumnChanged, Sub() OnUserChangedControlSettings()
            AddHandler tblData.TableNewRow, Sub(sender As Object, e As System.Data.DataTableNewRowEventArgs) e.Row("Nr") = tblData.Rows.Count
        End Sub

        Public ReadOnly Property plstDataTable As System.Data.DataTable
            Get
                Return tblData
            End Get
        End Property

        ''' <summary>The column names, separated by ";".</summary>
        Public ReadOnly Property psDataTableColumns As String
            Get
                Dim lstNames As New List(Of String)
                For Each col As System.Data.DataColumn In tblData.Columns
                    lstNames.Add(col.ColumnName)
                Next
                Return String.Join(csColumnSeparator, lstNames)
            End Get
        End Property

        ''' <summary>The rows, separated by "|", their cells by ";".</summary>
        Public ReadOnly Property psDataTableData As String
            Get
                Dim lstRows As New List(Of String)
                For Each row As System.Data.DataRow In tblData.Rows
                    lstRows.Add(String.Join(csColumnSeparator, Array.ConvertAll(row.ItemArray, Function(o) Convert.ToString(o))))
                Next
                Return String.Join(csRowSeparator, lstRows)
            End Get
        End Property

        ''' <summary>Sends the table's words, in row order, as data of the bridge register.</summary>
        Public Sub WriteFSPxxx_USI2RAM_Bridge_Data()
            Dim sData As New System.Text.StringBuilder
            For Each row As System.Data.DataRow In tblData.Rows
                Dim sWord As String = Convert.ToString(row("Data (hex)")).Trim
                If sWord <> "" Then sData.Append(sWord.PadLeft(ciHexDigitsPerWord, "0"c).Substring(0, ciHexDigitsPerWord).ToUpperInvariant)
            Next
            RaiseEvent evt_WriteIntoUSBSendBuffer(Me, New USICommunication("WR", piParentUSINr, piParentModuleNr, psFSPXXX_USI2RAM, sData.ToString))
        End Sub

        ''' <summary>Adds the words of the data the module reported for the bridge register to the table.</summary>
        Public Sub dgv_AddValuesToDGV(ByVal sData As String)
            If sData Is Nothing Then Return
            For iPos As Integer = 0 To sData.Length - ciHexDigitsPerWord Step ciHexDigitsPerWord
                Dim row As System.Data.DataRow = tblData.NewRow
                row("Data (hex)") = sData.Substring(iPos, ciHexDigitsPerWord)
                tblData.Rows.Add(row)
            Next
        End Sub

    End Class

End Namespace
