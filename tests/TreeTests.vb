''' <summary>
''' Checks the tree: what the window shows on start, how a folder's items are sorted and sized, and
''' how checking adds, drops and refuses entries. It also checks how reloads follow the disk and the
''' right-click selection the context menu acts on.
''' </summary>
Public Class TreeTests

    <Fact>
    Public Sub StartLoadsTheDrivesAndTheLastDrivesFolders()
        Ui.Session(Sub(m)
                       ' The last root node is expected to be selected and loaded, and the status
                       ' bar to show the trial text and nothing checked.
                       Dim last As TreeNode = m.tv.Nodes(m.tv.Nodes.Count - 1)
                       Assert.Same(last, m.tv.SelectedNode)
                       Assert.Contains("Total Size", last.Text)
                       Assert.True(last.Nodes.Count > 0)
                       Assert.Same(m.tsc.TopToolStripPanel, m.ts.Parent)
                       Assert.Equal("Trial Version, Buy Now!", m.tsslLicense.Text)
                       Assert.Equal("Checked: 0 Folder / 0 Byte, 0 File / 0 Byte", m.tsslSum.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SelectingAFolderListsItsItemsLargestFirst()
        Dim root As String = Ui.Make("big/b.bin=3000", "a.txt=10", "empty/")
        Ui.Session(Sub(m)
                       Dim n As TreeNode = Ui.Node(m, root)
                       Assert.Equal("Highlighted Node: " & root, m.tsslHL.Text)
                       ' Largest first: big reads 2.93 KB because IntelligentSize gives 3000 /
                       ' 1024 = 2.9296875, so it comes ahead of 10 Byte and the empty folder's 0
                       ' Byte.
                       Assert.Equal({"big -- 2.93 KB", "a.txt -- 10 Byte", "empty -- 0 Byte"}, n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CheckingAddsEntriesAndUncheckingRemovesThem()
        Dim root As String = Ui.Make("big/b.bin=3000", "a.txt=10")
        Ui.Session(Sub(m)
                       Ui.Check(m, root & "/big", root & "/a.txt")
                       Assert.Equal({root & "/big * Folder * 2.93 KB", root & "/a.txt * File * 10 Byte"}, Ui.Entries(m))
                       ' Folders and files are counted and summed separately, and each total is
                       ' formatted by IntelligentSize.
                       Assert.Equal("Checked: 1 Folder / 2.93 KB, 1 File / 10 Byte", m.tsslSum.Text)
                       Ui.Node(m, root & "/a.txt").Checked = False
                       Assert.Equal({root & "/big * Folder * 2.93 KB"}, Ui.Entries(m))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CheckingRefusesADriveAndAChildOfAListedFolder()
        Dim root As String = Ui.Make("big[1]/inner/c.bin=5", "big[1]/b.bin=3000")
        Ui.Session(Sub(m)
                       Ui.Reply()
                       m.tv.Nodes(0).Checked = True
                       ' Checking a drive is undone and explained in one message.
                       Assert.False(m.tv.Nodes(0).Checked)
                       Assert.Contains("you cannot check a drive", Ui.Said.Single())
                       ' A checked folder drops its listed descendants, then refuses them.
                       Ui.Check(m, root & "/big[1]/b.bin", root & "/big[1]")
                       Assert.Equal({root & "/big[1] * Folder * 2.93 KB"}, Ui.Entries(m))
                       Ui.Reply()
                       ' b.bin is unchecked first so the Check below tries to check it again under
                       ' the listed folder.
                       Ui.Node(m, root & "/big[1]/b.bin").Checked = False
                       Ui.Check(m, root & "/big[1]/inner", root & "/big[1]/b.bin")
                       Assert.Equal({root & "/big[1] * Folder * 2.93 KB"}, Ui.Entries(m))
                       ' Both children are refused, each message naming a folder or a file, and
                       ' only big[1] stays listed.
                       Assert.Equal({"You have checked the parent folder of this folder, do not need to check it again.", "You have checked the parent folder of this file, do not need to check it again."}, Ui.Said)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ReloadShowsNewItemsAndDropsVanishedOnes()
        Dim root As String = Ui.Make("a.txt=10", "gone/")
        Ui.Session(Sub(m)
                       Dim n As TreeNode = Ui.Node(m, root)
                       File.WriteAllText(root & "/new.txt", "xx")
                       m.tsmiReloadSel.PerformClick()
                       ' new.txt, written after loading, appears once tsmiReloadSel is clicked,
                       ' placed by its 2 bytes between a.txt and the empty gone.
                       Assert.Equal({"a.txt -- 10 Byte", "new.txt -- 2 Byte", "gone -- 0 Byte"}, n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text))
                       Directory.Delete(root & "/gone")
                       Ui.Reply()
                       ' Selecting the deleted folder's node reports it once and removes it,
                       ' leaving two children.
                       m.tv.SelectedNode = n.Nodes(2)
                       Assert.Equal(2, n.Nodes.Count)
                       Assert.Equal(root & "/gone" & vbNewLine & "no longer exists and will be removed.", Ui.Said.Single())
                       Ui.Reply(Ui.Press("OK"))
                       m.tsmiReloadTree.PerformClick()
                       ' After tsmiReloadTree, no node for root remains and the last root node is
                       ' selected again.
                       Assert.Empty(m.tv.Nodes.Find(root, True))
                       Assert.Same(m.tv.Nodes(m.tv.Nodes.Count - 1), m.tv.SelectedNode)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RightClickSelectsTheNodeForTheLeftMenu()
        Dim root As String = Ui.Make("a.txt=10", "b.txt=5")
        Ui.Session(Sub(m)
                       Dim n As TreeNode = Ui.Node(m, root).Nodes(1)
                       ' OnNodeMouseClick and OnItemClicked are protected, so reflection raises
                       ' them as a right click and a menu choice would.
                       GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.tv, {New TreeNodeMouseClickEventArgs(n, MouseButtons.Right, 1, 0, 0)})
                       Assert.Same(n, m.tv.SelectedNode)
                       Ui.Reply()
                       GetType(ToolStrip).GetMethod("OnItemClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.cmsLeft, {New ToolStripItemClickedEventArgs(m.tsmiPath)})
                       ' The path item acts on b.txt, the node the right click selected.
                       Assert.Equal("Copied path '" & root & "/b.txt' to the Clipboard successfully.", Ui.Said.Single())
                       Assert.Equal(root & "/b.txt", Clipboard.GetText())
                   End Sub)
    End Sub
End Class
