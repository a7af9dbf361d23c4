Imports Power_Config_Advanced

' frm_FirmwareUpdate's module tree sorts its nodes with NodeSorter.
Public Class FirmwareUpdateTests

    <Fact>
    Public Sub ModuleTreeSortsShortNumbersBeforeLongOnes()
        Dim tree As New TreeView With {.TreeViewNodeSorter = New NodeSorter}
        tree.Nodes.Add("10")
        tree.Nodes.Add("9")
        tree.Nodes.Add("2")
        tree.Sort()
        Assert.Equal({"2", "9", "10"}, (From n As TreeNode In tree.Nodes Select n.Text).ToArray())
    End Sub

End Class
