''' <summary>
''' Checks the actions on checked entries: Ctrl+D unchecks the selected ones, Shift+Del and Del
''' remove resources, and Ctrl+C and Ctrl+M copy or move them into a picked folder. Each test makes
''' a new folder and checks items so they are listed. It then supplies the dialog answers, presses
''' the key and compares the disk, the listed entries and the tree.
''' </summary>
Public Class BatchTests

    <Fact>
    Public Sub CtrlDUnchecksTheSelectedEntries()
        Dim root As String = Ui.Make("a.txt=10", "b.txt=5")
        Ui.Session(Sub(m)
                       Ui.Check(m, root & "/a.txt", root & "/b.txt")
                       m.lbCRS.ClearSelected()
                       ' The assertions expect index 1 to be a.txt's entry: a.txt is unchecked and
                       ' kept on disk, while b.txt stays listed.
                       m.lbCRS.SetSelected(1, True)
                       Ui.Reply(Ui.Press("Yes"))
                       Ui.Key(m, Keys.Control Or Keys.D)
                       Assert.Equal({root & "/b.txt * File * 5 Byte"}, Ui.Entries(m))
                       Assert.False(Ui.Node(m, root & "/a.txt").Checked)
                       Assert.True(File.Exists(root & "/a.txt"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ShiftDelDeletesTheCheckedResources()
        Dim root As String = Ui.Make("big/b.bin=3000", "a.txt=10", "c.txt=1")
        Ui.Session(Sub(m)
                       Dim n As TreeNode = Ui.Node(m, root)
                       Ui.Check(m, root & "/big", root & "/a.txt")
                       Ui.Reply(Ui.Press("Yes"))
                       ' The folder big, with its content, and a.txt are removed, leaving only
                       ' c.txt on disk, no entries, and c.txt as the root node's one child.
                       Ui.Key(m, Keys.Shift Or Keys.Delete)
                       Assert.Equal({"c.txt"}, Directory.GetFileSystemEntries(root).Select(AddressOf Path.GetFileName))
                       Assert.Empty(Ui.Entries(m))
                       Assert.Equal({"c.txt -- 1 Byte"}, n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text))
                   End Sub)
    End Sub

    <Fact>
    Public Sub DelMovesTheCheckedResourcesAway()
        Dim root As String = Ui.Make("a.txt=10", "c.txt=1")
        Ui.Session(Sub(m)
                       Ui.Check(m, root & "/a.txt")
                       Ui.Reply(Ui.Press("Yes"))
                       ' The test only requires a.txt to be gone from disk, from the entries and
                       ' from the tree.
                       Ui.Key(m, Keys.Delete)
                       Assert.False(File.Exists(root & "/a.txt"))
                       Assert.Empty(Ui.Entries(m))
                       Assert.Empty(m.tv.Nodes.Find(root & "/a.txt", True))
                   End Sub)
    End Sub

    <Fact>
    Public Sub BatchActionsRefuseAnEmptyList()
        Ui.Session(Sub(m)
                       Ui.Reply()
                       ' With nothing checked, each of the four actions shows the same refusal
                       ' once, so no answers are supplied.
                       For Each k As Keys In {Keys.Shift Or Keys.Delete, Keys.Delete, Keys.Control Or Keys.C, Keys.Control Or Keys.M}
                           Ui.Key(m, k)
                       Next
                       Assert.Equal(Enumerable.Repeat("No available checked resource for this action.", 4), Ui.Said)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CtrlCCopiesIntoTheChosenFolder()
        Dim root As String = Ui.Make("big/b.bin=3000", "a.txt=10", "dest/")
        Ui.Session(Sub(m)
                       Dim dest As TreeNode = Ui.Node(m, root & "/dest")
                       Ui.Check(m, root & "/big", root & "/a.txt")
                       Ui.Reply(Ui.Pick(root & "/dest"))
                       Ui.Key(m, Keys.Control Or Keys.C)
                       ' Copying leaves the source a.txt in place, and both entries stay listed.
                       Assert.True(File.Exists(root & "/dest/big/b.bin") And File.Exists(root & "/dest/a.txt") And File.Exists(root & "/a.txt"))
                       ' The copies appear under dest showing the trial text instead of their
                       ' sizes.
                       Assert.Equal({"big -- Trial Version Limitation", "a.txt -- Trial Version Limitation"}, dest.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text))
                       Assert.Equal(2, Ui.Entries(m).Length)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CopyingIntoTheItemsOwnFolderNamesTheCopy()
        Dim root As String = Ui.Make("a.txt=10")
        Ui.Session(Sub(m)
                       Ui.Check(m, root & "/a.txt")
                       Ui.Reply(Ui.Pick(root))
                       Ui.Key(m, Keys.Control Or Keys.C)
                       Ui.Reply(Ui.Pick(root))
                       Ui.Key(m, Keys.Control Or Keys.C)
                       ' Both copies into the item's own folder are kept: the first gets a Copy 1
                       ' name and holds the original ten characters, and root ends with three
                       ' children.
                       Assert.Equal("xxxxxxxxxx", File.ReadAllText(root & "/FST Copy 1 - a.txt"))
                       Assert.Equal(3, Ui.Node(m, root).Nodes.Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CopyAndMoveRefuseADestinationInsideACheckedFolder()
        Dim root As String = Ui.Make("big[1]/inner/c.bin=5")
        Ui.Session(Sub(m)
                       Ui.Check(m, root & "/big[1]")
                       ' A pick and an OK for the copy's refusal, then the same for the move's.
                       Ui.Reply(Ui.Pick(root & "/big[1]/inner"), Ui.Press("OK"), Ui.Pick(root & "/big[1]/inner"), Ui.Press("OK"))
                       Ui.Key(m, Keys.Control Or Keys.C)
                       Ui.Key(m, Keys.Control Or Keys.M)
                       ' Neither action ran: the only file under root is still the original c.bin.
                       Assert.Equal({"big[1]/inner/c.bin"}, Directory.GetFiles(root, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(root.Length + 1)))
                       ' The two refusals are expected as the second and fourth messages.
                       Assert.Equal("Cannot copy '" & root & "/big[1]' to '" & root & "/big[1]/inner' due to the destination folder is a subfolder of the selected folder.", Ui.Said(1))
                       Assert.StartsWith("Cannot move '", Ui.Said(3))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CtrlMMovesIntoTheChosenFolder()
        Dim root As String = Ui.Make("big/b.bin=3000", "a.txt=10", "dest/")
        Ui.Session(Sub(m)
                       Dim dest As TreeNode = Ui.Node(m, root & "/dest")
                       Ui.Check(m, root & "/big", root & "/a.txt")
                       Ui.Reply(Ui.Pick(root & "/dest"))
                       Ui.Key(m, Keys.Control Or Keys.M)
                       ' Only dest is left in root, and the moved items have left the entries and
                       ' their old places in the tree.
                       Assert.Equal({"dest"}, Directory.GetFileSystemEntries(root).Select(AddressOf Path.GetFileName))
                       Assert.True(File.Exists(root & "/dest/big/b.bin") And File.Exists(root & "/dest/a.txt"))
                       Assert.Empty(Ui.Entries(m))
                       Assert.Empty(m.tv.Nodes.Find(root & "/a.txt", True))
                       Assert.Equal(2, dest.Nodes.Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MovingOntoTheItemsOwnFolderIsRefused()
        Dim root As String = Ui.Make("a.txt=10")
        Ui.Session(Sub(m)
                       Ui.Check(m, root & "/a.txt")
                       Ui.Reply(Ui.Pick(root), Ui.Press("OK"))
                       Ui.Key(m, Keys.Control Or Keys.M)
                       ' Choosing the file's own folder as the target is refused, and both the
                       ' file and its entry stay.
                       Assert.Equal("Cannot move '" & root & "/a.txt' to '" & root & "' due to the destination is the source folder.", Ui.Said(1))
                       Assert.True(File.Exists(root & "/a.txt"))
                       Assert.Single(Ui.Entries(m))
                   End Sub)
    End Sub
End Class
