''' <summary>
''' Checks keys that act on one tree node: F2 renames or refuses a drive, F4 copies the path, F9
''' opens the resource and F6 shows its properties.
''' </summary>
Public Class ResourceTests

    <Fact>
    Public Sub F2RenamesAndAsksAgainForAForbiddenName()
        Dim root As String = Ui.Make("B=10")
        Ui.Session(Sub(m)
                       Ui.Check(m, root & "/B")
                       Dim n As TreeNode = Ui.Node(m, root & "/B")
                       ' The name b?.txt contains a forbidden ?, so it is refused with an OK and a
                       ' second name, b.txt, is typed.
                       Ui.Reply(Ui.Type("b?.txt"), Ui.Press("OK"), Ui.Type("b.txt"))
                       Ui.Key(m, Keys.F2)
                       Assert.Equal("The resource name can't contain any of the following characters: \/:*?""<>|", Ui.Said(1))
                       Assert.True(File.Exists(root & "/b.txt") And Not File.Exists(root & "/B"))
                       ' The node's Name, which is its full path, its text and the list entry all
                       ' follow the rename.
                       Assert.Equal(root & "/b.txt", n.Name)
                       Assert.Equal("b.txt -- 10 Byte", n.Text)
                       Assert.Equal({root & "/b.txt * File * 10 Byte"}, Ui.Entries(m))
                   End Sub)
    End Sub

    <Fact>
    Public Sub F2RefusesADrive()
        Ui.Session(Sub(m)
                       m.tv.SelectedNode = m.tv.Nodes(0)
                       Ui.Reply()
                       Ui.Key(m, Keys.F2)
                       Assert.Equal("Cannot rename a drive.", Ui.Said.Single())
                   End Sub)
    End Sub

    <Fact>
    Public Sub F4PutsThePathOnTheClipboard()
        Dim root As String = Ui.Make("a.txt=10")
        Ui.Session(Sub(m)
                       Ui.Node(m, root & "/a.txt")
                       Ui.Reply()
                       Ui.Key(m, Keys.F4)
                       Assert.Equal(root & "/a.txt", Clipboard.GetText())
                       Assert.Equal("Copied path '" & root & "/a.txt' to the Clipboard successfully.", Ui.Said.Single())
                   End Sub)
    End Sub

    <Fact>
    Public Sub F9OpensTheResource()
        Dim root As String = Ui.Make("a.txt=10")
        Ui.Session(Sub(m)
                       Ui.Node(m, root & "/a.txt")
                       Dim before As Integer = Ui.Log().Length
                       Ui.Key(m, Keys.F9)
                       ' Opening the file is expected to add its path as one new Ui.Log entry.
                       Assert.Equal({root & "/a.txt"}, Ui.Log().Skip(before))
                   End Sub)
    End Sub

    <Fact>
    Public Sub F6ShowsTheProperties()
        Dim root As String = Ui.Make("a.txt=10")
        Ui.Session(Sub(m)
                       Ui.Node(m, root & "/a.txt")
                       Ui.Reply()
                       Ui.Key(m, Keys.F6)
                       ' The text comes from TFile.ShowProperty in the TSSIFL stub, where Location
                       ' is the parent folder; Contains lets the time and attribute lines that
                       ' follow vary.
                       Assert.Contains("Name: a.txt" & vbNewLine & "Location: " & root & vbNewLine & "Kind: File" & vbNewLine & "Size: 10 bytes", Ui.Said.Single())
                   End Sub)
    End Sub
End Class
