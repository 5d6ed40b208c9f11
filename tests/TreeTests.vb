Public Class TreeTests

    <Fact>
    Public Sub StartLoadsTheDrivesAndTheLastDrivesFolders()
        Ui.Run(Sub()
                   Dim m As Main = Ui.Open()
                   Try
                       Dim last As TreeNode = m.tv.Nodes(m.tv.Nodes.Count - 1)
                       Assert.Same(last, m.tv.SelectedNode)
                       Assert.Contains("Total Size", last.Text)
                       Assert.True(last.Nodes.Count > 0)
                       Assert.Equal("Trial Version, Buy Now!", m.tsslLicense.Text)
                       Assert.Equal("Checked: 0 Folder / 0 Byte, 0 File / 0 Byte", m.tsslSum.Text)
                   Finally
                       m.Close()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectingAFolderListsItsItemsLargestFirst()
        Dim root As String = Ui.Make("big/b.bin=3000", "a.txt=10", "empty/")
        Ui.Run(Sub()
                   Dim m As Main = Ui.Open()
                   Try
                       Dim n As TreeNode = Ui.Node(m, root)
                       Assert.Equal("Highlighted Node: " & root, m.tsslHL.Text)
                       Assert.Equal({"big -- 2.93 KB", "a.txt -- 10 Byte", "empty -- 0 Byte"}, n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text))
                   Finally
                       m.Close()
                   End Try
               End Sub)
    End Sub
End Class
