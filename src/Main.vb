' Builds a size-sorted tree of drives, folders and files and keeps a side list of checked items
' that the user can delete, recycle, copy, move or rename in one action. Loading adds one top node
' per ready drive. Selecting a node fills its children on demand with folder and file sizes read
' through the scripting FileSystemObject. Every node keeps its full path in Name and its size in
' Tag, and each lbCRS entry reads "path * kind * size" after a header item at index 0, so the
' index loops run from the last item down to 1. Batch actions read paths back from lbCRS, act on
' the disk, prune or rescan the affected nodes and then recount the status-bar totals, while
' WaitPrompt and AfterPrompt wrap slow scans.
Imports IWshRuntimeLibrary

Public Class Main

    ''' <summary>
    ''' Orders sibling nodes by their Tag, largest first. Drive Tags are Long byte counts and folder
    ''' or file Tags are numeric strings, and CType converts both. Trial and failed nodes carry "0",
    ''' so they sink to the bottom.
    ''' </summary>
    Private Class SizeSorter
        Implements System.Collections.IComparer

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' Outside a start path ending in "Debug", errors are swallowed. A Tag that cannot
            ' convert then falls through to End Function, which returns the default 0, so the pair
            ' counts as equal.
            If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
            Dim tx As TreeNode = CType(x, TreeNode)
            Dim ty As TreeNode = CType(y, TreeNode)
            ' Comparing ty to tx reverses the usual order. With tx = 500 and ty = 2000,
            ' 2000.CompareTo(500) is 1, so the 500-byte node is placed after the 2000-byte one.
            Return CType(ty.Tag, Long).CompareTo(CType(tx.Tag, Long))
        End Function
    End Class

    ''' <summary>
    ''' Also runs after the tree is cleared to rebuild it from scratch. It applies the saved font
    ''' and toolbar settings, then adds one node for each usable drive.
    ''' </summary>
    Public Sub Me_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        SelfService.DisplayLicense(Me)
        SelfService.SetTreeFont(My.MySettings.Default.fontName, My.MySettings.Default.fontSize)
        SelfService.AdjustToolbar(My.MySettings.Default.toolbarLocation)
        WaitPrompt("Computing resources size, please wait...")
        Dim allDrives As IO.DriveInfo() = IO.DriveInfo.GetDrives()
        ' The sorter is set before any node is added, so each Add places the new node by size at
        ' once.
        tv.TreeViewNodeSorter = New SizeSorter()
        For Each d As IO.DriveInfo In allDrives
            ' A drive that is not ready is skipped, because its label and size properties cannot
            ' be read.
            If d.IsReady Then
                ' CD and network drives appear only when the cd and net settings allow them. Fixed
                ' and removable drives are always listed.
                If d.DriveType = IO.DriveType.CDRom Then
                    If Not My.MySettings.Default.cd Then Continue For
                End If
                If d.DriveType = IO.DriveType.Network Then
                    If Not My.MySettings.Default.net Then Continue For
                End If
                ' For a drive labelled "Data" at "D:\", the text reads "Data (D:) <separator>
                ' Total Size …, Free Space …", with sizes formatted by IntelligentSize.
                Dim str As String = d.VolumeLabel & " (" & d.Name.Replace(":\", ":") & ") " & My.MySettings.Default.separator & " Total Size " & SelfService.IntelligentSize(d.TotalSize) & ", Free Space " & SelfService.IntelligentSize(d.TotalFreeSpace)
                Dim tnDrive As TreeNode
                If d.DriveType = IO.DriveType.CDRom Then
                    tnDrive = New TreeNode(str, 3, 3)
                ElseIf d.DriveType = IO.DriveType.Network Then
                    ' For a network drive the label is rebuilt from the share name that
                    ' FileSystemObject reports for that drive letter.
                    Dim fso = New FileSystemObjectClass()
                    With fso.GetDrive(d.Name)
                        str = .ShareName & " (" & d.Name.Replace(":\", ":") & ")" & My.MySettings.Default.separator & " Total Size " & SelfService.IntelligentSize(d.TotalSize) & ", Free Space " & SelfService.IntelligentSize(d.TotalFreeSpace)
                    End With
                    tnDrive = New TreeNode(str, 4, 4)
                Else
                    tnDrive = New TreeNode(str, 0, 0)
                End If
                ' Name holds the lower-cased root path, such as "c:\". Other code uses it as the
                ' key for Nodes.Find and for the disk existence checks.
                tnDrive.Name = d.Name.ToLower()
                ' Tag stores used bytes (total minus free), so SizeSorter places the fullest drive
                ' first.
                tnDrive.Tag = d.TotalSize - d.TotalFreeSpace
                tv.Nodes.Add(tnDrive)
            End If
        Next
        ' Selecting the last drive raises AfterSelect, which scans and expands that drive right
        ' away.
        tv.SelectedNode = tv.Nodes(tv.Nodes.Count - 1)
        UpdateCheckedSum()
        AfterPrompt()
    End Sub

    ''' <summary>
    ''' Fills a folder node's children the first time it is selected. Other methods also call it
    ''' directly after clearing a node's children to force a rescan.
    ''' </summary>
    Private Sub tv_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tv.AfterSelect
        tsslHL.Text = "Highlighted Node: " & e.Node.Name
        ' A file node has no children, so nothing is scanned.
        If FileIO.FileSystem.FileExists(e.Node.Name) Then Exit Sub
        ' A path that has vanished from disk is removed from the tree by CheckExisting, and the
        ' scan stops.
        If Not CheckExisting(e.Node) Then Exit Sub
        ' A node that already has children is not scanned again. Callers that want fresh data
        ' clear Nodes first.
        If e.Node.Nodes.Count > 0 Then Exit Sub
        Dim fso = New FileSystemObjectClass()
        Dim fo As Folder = fso.GetFolder(e.Node.Name)
        Dim str As String = String.Empty
        Dim strSize As String = String.Empty
        Dim subfc, subffc As Integer
        ' Reading both counts first probes access to the folder. A denied folder throws here, and
        ' the method leaves before WaitPrompt, so the form is never left disabled.
        Try
            subfc = fo.SubFolders.Count()
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            subffc = fo.Files.Count()
        Catch ex As Exception
            Exit Sub
        End Try
        WaitPrompt("Computing resources size, please wait...")
        For Each SubF As Folder In fo.SubFolders
            ' In trial mode (empty licenseType), children of a node at Level 3 or deeper get a
            ' placeholder instead of a size. For example, with C:\ at Level 0, expanding C:\a\b\c
            ' at Level 3 gives every child the "Trial Version Limitation" text and Tag "0".
            If e.Node.Level > 2 And Declarer.licenseType.Length < 1 Then
                Dim tnTrial As New TreeNode(SubF.Name & " " & My.MySettings.Default.separator & " Trial Version Limitation", 1, 1)
                tnTrial.Name = SubF.Path
                tnTrial.Tag = "0"
                e.Node.Nodes.Add(tnTrial)
                Continue For
            End If
            Try
                ' FileSystemObject's Folder.Size totals all files and subfolders. It throws when
                ' some part is unreadable, and the node then shows "Cannot Compute Size" with Tag
                ' "0".
                str = SelfService.IntelligentSize(CType(SubF.Size, Long))
                strSize = SubF.Size.ToString
            Catch ex As Exception
                str = "Cannot Compute Size"
                strSize = "0"
            End Try
            Dim tn As New TreeNode(SubF.Name & " " & My.MySettings.Default.separator & " " & str, 1, 1)
            tn.Name = SubF.Path
            ' Tag holds the byte count as a string. SizeSorter converts it back to Long.
            tn.Tag = strSize
            e.Node.Nodes.Add(tn)
        Next
        ' Files are handled the same way as folders but get image index 2 instead of 1. The image
        ' indices used are 0 fixed, 1 folder, 2 file, 3 CD and 4 network.
        For Each FL As IWshRuntimeLibrary.File In fo.Files
            If e.Node.Level > 2 And Declarer.licenseType.Length < 1 Then
                Dim tnTrial As New TreeNode(FL.Name & " " & My.MySettings.Default.separator & " Trial Version Limitation", 2, 2)
                tnTrial.Name = FL.Path
                tnTrial.Tag = "0"
                e.Node.Nodes.Add(tnTrial)
                Continue For
            End If
            Try
                str = SelfService.IntelligentSize(CType(FL.Size, Long))
                strSize = FL.Size.ToString
            Catch ex As Exception
                str = "Cannot Compute Size"
                strSize = "0"
            End Try
            Dim tn As New TreeNode(FL.Name & " " & My.MySettings.Default.separator & " " & str, 2, 2)
            tn.Name = FL.Path
            tn.Tag = strSize
            e.Node.Nodes.Add(tn)
        Next
        ' Expanding shows the new children. AfterPrompt then re-enables the form that WaitPrompt
        ' disabled.
        e.Node.Expand()
        AfterPrompt()
    End Sub

    Private Sub ts_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ts.ItemClicked
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ToolbarClicked(e.ClickedItem)
    End Sub

    ''' <summary>
    ''' Shared dispatcher for the toolbar, both context menus and the keyboard shortcuts. Each
    ''' action has a toolbar name (tsb…) and a menu name (tsmi…) that lead to the same case.
    ''' </summary>
    Private Sub ToolbarClicked(ByRef tsi As ToolStripItem)
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' larr lists the batch actions (delete, recycle, copy, move) that work on the checked
        ' list. It is passed to InStrings together with the clicked item's name.
        Dim larr(7) As String
        larr(0) = "tsbDel"
        larr(1) = "tsmiDel"
        larr(2) = "tsbRecycle"
        larr(3) = "tsmiRecycle"
        larr(4) = "tsbCopy"
        larr(5) = "tsmiCopy"
        larr(6) = "tsbMove"
        larr(7) = "tsmiMove"
        If TSSIFL.Utility.General.InStrings(tsi.Name, larr) Then
            ' A count below 2 means only the header item at index 0 is present, so no item is
            ' checked.
            If lbCRS.Items.Count < 2 Then
                MsgBox("No available checked resource for this action.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        Select Case tsi.Name
            Case "tsbDel", "tsmiDel"
                DeleteResources(True)
            Case "tsbRecycle", "tsmiRecycle"
                DeleteResources(False)
            ' The copied text is the node's Name, which is its full path.
            Case "tsbPath", "tsmiPath"
                ' Path, run and properties act on the selected node only after CheckExisting
                ' confirms it still exists. If it does not, the node is removed instead.
                If CheckExisting(tv.SelectedNode) Then
                    Clipboard.Clear()
                    Clipboard.SetText(tv.SelectedNode.Name)
                    MsgBox("Copied path '" & tv.SelectedNode.Name & "' to the Clipboard successfully.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                End If
            Case "tsbRun", "tsmiRun"
                If CheckExisting(tv.SelectedNode) Then TSSIFL.Utility.TFile.ExecFileFolder(tv.SelectedNode.Name)
            Case "tsbProp", "tsmiProp"
                If CheckExisting(tv.SelectedNode) Then TSSIFL.Utility.TFile.ShowProperty(Me.Handle, tv.SelectedNode.Name)
            Case "tsbCopy", "tsmiCopy"
                CopyResources()
            Case "tsbRename", "tsmiRename"
                RenameResource()
            Case "tsbMove", "tsmiMove"
                MoveResources()
            Case "tsbOpt"
                Options.ShowDialog()
        End Select
    End Sub

    ''' <summary>
    ''' permanently = True deletes outright, and False sends items to the Recycle Bin. Items on a CD
    ''' stop the whole action, and only a Yes answer proceeds. Every exit goes through Done, so the
    ''' totals are always recounted.
    ''' </summary>
    Private Sub DeleteResources(ByVal permanently As Boolean)
        If CheckROMResources() Then GoTo Done
        If permanently Then
            If MsgBox("Are you sure you want to permanently delete the checked resource(s) (right list)?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then GoTo Done
        Else
            If MsgBox("Are you sure you want to move the checked resource(s) (right list) to Recycle Bin?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then GoTo Done
        End If
        Dim Path As String = String.Empty
        Dim isFile As Boolean
        ' Walking backwards lets RemoveAt drop entries without shifting the ones not yet visited.
        ' Stopping at 1 skips the header.
        For icnt As Integer = (lbCRS.Items.Count - 1) To 1 Step -1
            ' For the entry "c:\a\b.txt * File * 1.2 KB", Split("*")(0).Trim gives "c:\a\b.txt".
            Path = lbCRS.Items.Item(icnt).ToString.Split("*")(0).Trim
            ' The kind is recorded before deleting, because afterwards neither existence test
            ' could tell a file from a folder.
            isFile = FileIO.FileSystem.FileExists(Path)
            Dim tnp As TreeNode() = tv.Nodes.Find(Path, True)
            ' Exceptions are swallowed so the rest of the batch continues. Success is judged below
            ' by checking the disk again.
            Try
                If isFile Then
                    If permanently Then
                        FileIO.FileSystem.DeleteFile(Path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    Else
                        FileIO.FileSystem.DeleteFile(Path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                Else
                    If permanently Then
                        FileIO.FileSystem.DeleteDirectory(Path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    Else
                        FileIO.FileSystem.DeleteDirectory(Path, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                    End If
                End If
            Catch ex As Exception
            End Try
            ' An item that is gone loses both its tree node and its list entry. A folder that
            ' partly survived is rescanned and stays checked.
            If isFile Then
                If Not FileIO.FileSystem.FileExists(Path) Then
                    If tnp.Length > 0 Then tnp(0).Remove()
                    lbCRS.Items.RemoveAt(icnt)
                End If
            Else
                If FileIO.FileSystem.DirectoryExists(Path) Then
                    If tnp.Length > 0 Then
                        tnp(0).Nodes.Clear()
                        tv_AfterSelect(Me, New TreeViewEventArgs(tnp(0)))
                    End If
                Else
                    If tnp.Length > 0 Then tnp(0).Remove()
                    lbCRS.Items.RemoveAt(icnt)
                End If
            End If
        Next
Done:
        UpdateCheckedSum()
    End Sub

    ''' <summary>
    ''' Copies every checked item into a chosen folder. CD sources are allowed because copying does
    ''' not change them. An empty SelectedPath means the dialog was cancelled.
    ''' </summary>
    Private Sub CopyResources()
        Dim fb As New FolderBrowserDialog()
        fb.Description = "Select the place where you want to copy the checked resource(s)."
        fb.ShowDialog()
        If fb.SelectedPath.Length < 1 Then Exit Sub
        Dim Path As String = String.Empty
        For Each o As Object In lbCRS.Items
            ' The header entry is skipped by its text because a For Each loop has no index to
            ' start from 1.
            If o.ToString = "Checked Node(s). <Click> (Un)select, <Ctrl+D> Remove" Then Continue For
            Path = o.ToString().Split("*")(0).Trim()
            ' This refuses a destination inside any checked folder. With "d:\a" checked, a
            ' destination of "d:\a\b" starts with "d:\a\" and the whole copy is cancelled before
            ' any item is processed.
            If fb.SelectedPath.ToLower().StartsWith(Path.ToLower() & IO.Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
                MsgBox("Cannot copy '" & Path & "' to '" & fb.SelectedPath & "' due to the destination folder is a subfolder of the selected folder.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Next
        For icnt As Integer = (lbCRS.Items.Count - 1) To 1 Step -1
            Path = lbCRS.Items.Item(icnt).ToString.Split("*")(0).Trim
            Try
                If FileIO.FileSystem.FileExists(Path) Then
                    Dim fInfo As New IO.FileInfo(Path)
                    ' When the destination is the file's own folder, the copy is named "FST Copy i
                    ' - name" with the smallest free i from 0 to 1000. If "FST Copy 0 - a.txt"
                    ' exists, a.txt is copied as "FST Copy 1 - a.txt". If all 1001 names are
                    ' taken, nothing is copied.
                    If fb.SelectedPath.ToLower = fInfo.DirectoryName.ToLower Then
                        For i As Integer = 0 To 1000
                            If Not FileIO.FileSystem.FileExists(fb.SelectedPath & IO.Path.DirectorySeparatorChar & "FST Copy " & i & " - " & fInfo.Name) Then
                                FileIO.FileSystem.CopyFile(Path, fb.SelectedPath & IO.Path.DirectorySeparatorChar & "FST Copy " & i & " - " & fInfo.Name, FileIO.UIOption.AllDialogs)
                                Exit For
                            End If
                        Next
                    Else
                        FileIO.FileSystem.CopyFile(Path, fb.SelectedPath & IO.Path.DirectorySeparatorChar & fInfo.Name, FileIO.UIOption.AllDialogs)
                    End If
                Else
                    ' Drive roots never reach this point because AfterCheck refuses to check a
                    ' drive, so Parent is a real folder here.
                    Dim fiInfo As New IO.DirectoryInfo(Path)
                    If fb.SelectedPath.ToLower = fiInfo.Parent.FullName.ToLower Then
                        For i As Integer = 0 To 1000
                            If Not FileIO.FileSystem.DirectoryExists(fb.SelectedPath & IO.Path.DirectorySeparatorChar & "FST Copy " & i & " - " & fiInfo.Name) Then
                                FileIO.FileSystem.CopyDirectory(Path, fb.SelectedPath & IO.Path.DirectorySeparatorChar & "FST Copy " & i & " - " & fiInfo.Name, FileIO.UIOption.AllDialogs)
                                Exit For
                            End If
                        Next
                    Else
                        FileIO.FileSystem.CopyDirectory(Path, fb.SelectedPath & IO.Path.DirectorySeparatorChar & fiInfo.Name, FileIO.UIOption.AllDialogs)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
        ' The destination node is rescanned only if it already exists in the tree and is not on a
        ' CD. The checked list is left unchanged because the sources remain.
        If New FileSystemObjectClass().GetFolder(fb.SelectedPath).Drive.DriveType <> DriveTypeConst.CDRom Then
            Dim tnp As TreeNode() = tv.Nodes.Find(fb.SelectedPath, True)
            If tnp.Length > 0 Then
                tnp(0).Nodes.Clear()
                tv_AfterSelect(Me, New TreeViewEventArgs(tnp(0)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves every checked item into a chosen folder. Like deletion, it refuses CD sources up front
    ''' and prunes the tree and list according to what is left on disk.
    ''' </summary>
    Private Sub MoveResources()
        If CheckROMResources() Then GoTo Done
        Dim fb As New FolderBrowserDialog()
        fb.Description = "Select the place where you want to move the checked resource(s)."
        fb.ShowDialog()
        If fb.SelectedPath.Length < 1 Then GoTo Done
        Dim Path As String = String.Empty
        For Each o As Object In lbCRS.Items
            If o.ToString = "Checked Node(s). <Click> (Un)select, <Ctrl+D> Remove" Then Continue For
            Path = o.ToString().Split("*")(0).Trim()
            If fb.SelectedPath.ToLower().StartsWith(Path.ToLower() & IO.Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
                MsgBox("Cannot move '" & Path & "' to '" & fb.SelectedPath & "' due to the destination folder is a subfolder of the selected folder.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                GoTo Done
            End If
        Next
        For icnt As Integer = (lbCRS.Items.Count - 1) To 1 Step -1
            Path = lbCRS.Items.Item(icnt).ToString.Split("*")(0).Trim
            ' The kind is captured before the move, for the same reason as in DeleteResources.
            Dim isFile As Boolean = FileIO.FileSystem.FileExists(Path)
            Dim tnp As TreeNode() = tv.Nodes.Find(Path, True)
            Try
                If isFile Then
                    Dim fInfo As New IO.FileInfo(Path)
                    ' A file whose folder is the destination stops the whole remaining batch
                    ' through GoTo Done. Items already moved (those later in the list, since the
                    ' loop runs backwards) stay moved.
                    If fb.SelectedPath.ToLower = fInfo.DirectoryName.ToLower Then
                        MsgBox("Cannot move '" & Path & "' to '" & fb.SelectedPath & "' due to the destination is the source folder.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                        GoTo Done
                    Else
                        FileIO.FileSystem.MoveFile(Path, fb.SelectedPath & IO.Path.DirectorySeparatorChar & fInfo.Name, FileIO.UIOption.AllDialogs)
                    End If
                Else
                    Dim fiInfo As New IO.DirectoryInfo(Path)
                    ' The same same-folder rule applies to folders, compared through the parent's
                    ' full path in lower case.
                    If fb.SelectedPath.ToLower = fiInfo.Parent.FullName.ToLower Then
                        MsgBox("Cannot move '" & Path & "' to '" & fb.SelectedPath & "' due to the destination is the source folder.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                        GoTo Done
                    Else
                        FileIO.FileSystem.MoveDirectory(Path, fb.SelectedPath & IO.Path.DirectorySeparatorChar & fiInfo.Name, FileIO.UIOption.AllDialogs)
                    End If
                End If
            Catch ex As Exception
            End Try
            ' A moved item disappears from its old path, so its node and list entry are removed. A
            ' folder still present at the source is rescanned instead.
            If isFile Then
                If Not FileIO.FileSystem.FileExists(Path) Then
                    If tnp.Length > 0 Then tnp(0).Remove()
                    lbCRS.Items.RemoveAt(icnt)
                End If
            Else
                If FileIO.FileSystem.DirectoryExists(Path) Then
                    If tnp.Length > 0 Then
                        tnp(0).Nodes.Clear()
                        tv_AfterSelect(Me, New TreeViewEventArgs(tnp(0)))
                    End If
                Else
                    If tnp.Length > 0 Then tnp(0).Remove()
                    lbCRS.Items.RemoveAt(icnt)
                End If
            End If
        Next
        ' The destination node is refreshed last, so it shows the items that just arrived.
        If New FileSystemObjectClass().GetFolder(fb.SelectedPath).Drive.DriveType <> DriveTypeConst.CDRom Then
            Dim tnp As TreeNode() = tv.Nodes.Find(fb.SelectedPath, True)
            If tnp.Length > 0 Then
                tnp(0).Nodes.Clear()
                tv_AfterSelect(Me, New TreeViewEventArgs(tnp(0)))
            End If
        End If
Done:
        UpdateCheckedSum()
    End Sub

    ''' <summary>
    ''' Renames the selected node's file or folder in place. Drives and items on a CD are refused,
    ''' and the node's Name, Text and matching list entry are updated to match.
    ''' </summary>
    Private Sub RenameResource()
        If tv.SelectedNode.Level = 0 Then
            MsgBox("Cannot rename a drive.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Not CheckExisting(tv.SelectedNode) Then Exit Sub
        If FileIO.FileSystem.FileExists(tv.SelectedNode.Name) Then
            Dim fr As IWshRuntimeLibrary.File = New FileSystemObjectClass().GetFile(tv.SelectedNode.Name)
            If fr.Drive.DriveType = DriveTypeConst.CDRom Then
                MsgBox("Cannot rename '" & tv.SelectedNode.Name & "' due to it is stored in a ROM drive.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        ElseIf FileIO.FileSystem.DirectoryExists(tv.SelectedNode.Name) Then
            Dim fo As Folder = New FileSystemObjectClass().GetFolder(tv.SelectedNode.Name)
            If fo.Drive.DriveType = DriveTypeConst.CDRom Then
                MsgBox("Cannot rename '" & tv.SelectedNode.Name & "' due to it is stored in a ROM drive.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        Dim rn As String = String.Empty
        Dim rnSource As String = String.Empty
        Dim pn As String = String.Empty
        If FileIO.FileSystem.FileExists(tv.SelectedNode.Name) Then
            Dim fiRename As New IO.FileInfo(tv.SelectedNode.Name)
            rnSource = fiRename.Name
            pn = fiRename.DirectoryName
        ElseIf FileIO.FileSystem.DirectoryExists(tv.SelectedNode.Name) Then
            Dim fiRename As New IO.DirectoryInfo(tv.SelectedNode.Name)
            rnSource = fiRename.Name
            pn = fiRename.Parent.FullName
        End If
        ' Adds the trailing separator that a folder path lacks. A drive root such as "C:\" already
        ' ends with one.
        If Not Strings.Right(pn, 1) = IO.Path.DirectorySeparatorChar Then pn = pn & IO.Path.DirectorySeparatorChar
        ' Only names with illegal characters ask again. An empty answer (which is also what Cancel
        ' gives) or a name equal to the old one ignoring case ends the rename. A change in case
        ' alone therefore counts as unchanged.
        Do
            rn = InputBox("Please input the new name for " & rnSource, DefaultResponse:=rnSource).Trim
            If rn.ToLower = rnSource.ToLower Then Exit Sub
            If rn.Length < 1 Then Exit Sub
            If rn.Contains("\") Or rn.Contains("/") Or rn.Contains(":") Or rn.Contains("*") Or rn.Contains("?") Or rn.Contains(Chr(34)) Or rn.Contains("|") Or rn.Contains("<") Or rn.Contains(">") Then
                MsgBox("The resource name can't contain any of the following characters: \/:*?""<>|", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
            Else
                Exit Do
            End If
        Loop
        Try
            ' Rename here is the Visual Basic runtime routine, which works for both files and
            ' folders. An exception goes to Fail.
            Rename(tv.SelectedNode.Name, pn & rn)
        Catch ex As Exception
            GoTo Fail
        End Try
        ' The rename is trusted only if the new path now exists on disk.
        If FileIO.FileSystem.DirectoryExists(pn & rn) Or FileIO.FileSystem.FileExists(pn & rn) Then
            Dim upperIndex As Integer = lbCRS.Items.Count - 1
            Dim itemLine As String = String.Empty
            ' The list entry is matched by exact, case-sensitive path. Replace swaps the old path
            ' for the new one, leaving the kind and size parts of the entry untouched.
            For i As Integer = 1 To upperIndex
                itemLine = lbCRS.Items(i).ToString.Split("*")(0).Trim
                If itemLine = tv.SelectedNode.Name Then
                    lbCRS.Items(i) = lbCRS.Items(i).ToString.Replace(tv.SelectedNode.Name, pn & rn)
                    Exit For
                End If
            Next
            ' Only the first occurrence of the old name in the node text is replaced. For example,
            ' "a.txt <separator> 1 KB" becomes "b.txt <separator> 1 KB".
            tv.SelectedNode.Text = Strings.Replace(tv.SelectedNode.Text, rnSource, rn, Count:=1)
            ' Updating Name keeps later Find calls and existence checks working. The children of a
            ' renamed folder still hold old paths, which is why Done rebuilds them.
            tv.SelectedNode.Name = pn & rn
        Else
            GoTo Fail
        End If
        GoTo Done
' Fail falls through into Done. After a failure the new path usually does not exist, so no rescan
' happens.
Fail:
        MsgBox("Cannot rename " & rnSource & " to " & rn & " because of the following reasons:" & vbNewLine & "1. This resource is in use." & vbNewLine & "2. You have not enough permission to rename it." + vbNewLine + "3. The new resource name already exists in the same path.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
Done:
        ' A renamed folder's children are cleared and rescanned, so their Names carry the new
        ' parent path.
        If FileIO.FileSystem.DirectoryExists(pn & rn) Then
            tv.SelectedNode.Nodes.Clear()
            tv_AfterSelect(Me, New TreeViewEventArgs(tv.SelectedNode))
        End If
    End Sub

    Private Sub tv_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tv.NodeMouseClick
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' A right click also selects the node, so the context-menu actions act on the node under
        ' the mouse.
        If e.Button = Windows.Forms.MouseButtons.Right Then tv.SelectedNode = e.Node
    End Sub

    Private Sub cms_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmsLeft.ItemClicked, cmsRight.ItemClicked
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Both menus are hidden before dispatch, because the chosen action may open a dialog or a
        ' message box.
        cmsLeft.Visible = False
        cmsRight.Visible = False
        ToolbarClicked(e.ClickedItem)
    End Sub

    ''' <summary>
    ''' Maps shortcuts to the toolbar actions: F7 options, F2 rename, F4 copy path, F6 properties,
    ''' Alt+Enter or F9 run, Ctrl+C copy and Ctrl+M move. Shift+Delete is tested before plain
    ''' Delete, because the plain Delete test ignores modifiers and would otherwise send the item to
    ''' the Recycle Bin.
    ''' </summary>
    Private Sub Me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If e.KeyCode = Keys.F7 Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbOpt))
            Exit Sub
        End If
        If e.KeyCode = Keys.F2 Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbRename))
            Exit Sub
        End If
        If e.KeyCode = Keys.F4 Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbPath))
            Exit Sub
        End If
        If e.KeyCode = Keys.F6 Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbProp))
            Exit Sub
        End If
        If (e.Alt And e.KeyCode = Keys.Enter) Or e.KeyCode = Keys.F9 Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbRun))
            Exit Sub
        End If
        If e.Shift And e.KeyCode = Keys.Delete Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbDel))
            Exit Sub
        End If
        If e.KeyCode = Keys.Delete Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbRecycle))
            Exit Sub
        End If
        If e.Control And e.KeyCode = Keys.C Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbCopy))
            Exit Sub
        End If
        If e.Control And e.KeyCode = Keys.M Then
            ts_ItemClicked(Me, New ToolStripItemClickedEventArgs(tsbMove))
            Exit Sub
        End If
        If e.Control And e.KeyCode = Keys.D Then
            ' Ctrl+D unselects the header first, so it neither triggers the prompt nor gets
            ' processed.
            lbCRS.SetSelected(0, False)
            If lbCRS.SelectedItems.Count > 0 Then
                If MsgBox("Are you sure you want to remove the selected resource(s) from right list (do NOT delete any resource for your disk actually)?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel) <> MsgBoxResult.Yes Then Exit Sub
            End If
            For icnt As Integer = (lbCRS.Items.Count - 1) To 1 Step -1
                If lbCRS.GetSelected(icnt) Then
                    Dim tnp As TreeNode() = tv.Nodes.Find(lbCRS.Items(icnt).ToString.Split("*")(0).Trim, True)
                    ' Unchecking the node raises AfterCheck, which removes the list entry. Entries
                    ' whose paths have no node in the tree stay in the list.
                    If tnp.Length > 0 Then tnp(0).Checked = False
                End If
            Next
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Disables the form, shows a wait cursor and centres lProgress in the client area. Refresh
    ''' paints the prompt at once, because the slow work that follows runs on the UI thread and
    ''' blocks painting.
    ''' </summary>
    Public Sub WaitPrompt(ByVal prompt As String)
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        With Me
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            .Enabled = False
            .lProgress.Visible = True
            .lProgress.Text = prompt
            .lProgress.Location = New Point((.ClientSize.Width - .lProgress.Width) / 2, (.ClientSize.Height - .lProgress.Height) / 2)
            .lProgress.BringToFront()
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Handles the reload, help and license drop-down menus, closing all three drop-downs before
    ''' acting on the chosen item.
    ''' </summary>
    Private Sub tsddb_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsddbLicense.DropDownItemClicked, tsddbHelp.DropDownItemClicked, tsddbReload.DropDownItemClicked
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        tsddbLicense.HideDropDown()
        tsddbHelp.HideDropDown()
        tsddbReload.HideDropDown()
        Select Case e.ClickedItem.Name
            Case "tsmiReloadSel"
                ' A reloaded folder is cleared and rescanned. A path that exists as neither a file
                ' nor a folder loses its node. An existing file is left as it is.
                If FileIO.FileSystem.DirectoryExists(tv.SelectedNode.Name) Then
                    tv.SelectedNode.Nodes.Clear()
                    tv_AfterSelect(Me, New TreeViewEventArgs(tv.SelectedNode))
                ElseIf Not FileIO.FileSystem.FileExists(tv.SelectedNode.Name) Then
                    tv.SelectedNode.Remove()
                End If
                UpdateCheckedSum()
            Case "tsmiReloadTree"
                If MsgBox("This action will reset whole resources tree, are you sure to continue?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    ' Clearing the nodes first matters, because Me_Load only adds drive nodes and
                    ' would otherwise duplicate them.
                    tv.Nodes.Clear()
                    Me_Load(Me, New EventArgs)
                End If
            Case "tsmiHelp"
                ' The help, support, home, recommend, social and key-retrieval entries each pass a
                ' quoted address to explorer through Shell.
                Shell("explorer ""http://vendor.example/p/folder-size-tree.htm#instruction""", AppWinStyle.NormalFocus)
            Case "tsmiSupport"
                Shell("explorer ""http://vendor.example/support.htm""", AppWinStyle.NormalFocus)
            Case "tsmiHome"
                Shell("explorer ""http://vendor.example/p/folder-size-tree.htm""", AppWinStyle.NormalFocus)
            Case "tsmiCHome"
                Shell("explorer ""http://vendor.example/""", AppWinStyle.NormalFocus)
            Case "tsmiCheckVersion"
                WaitPrompt("Checking the latest version, please wait...")
                SelfService.CheckLatestVer(False)
                AfterPrompt()
            Case "tsmiRecommend"
                Shell("explorer ""http://vendor.example/p/folder-size-tree.htm#recommend""", AppWinStyle.NormalFocus)
            Case "tsmiHFB"
                Shell("explorer ""http://www.facebook.com/pages/Folder-Size-Tree/0000000000000000""", AppWinStyle.NormalFocus)
            Case "tsmiHTwitter"
                Shell("explorer ""https://twitter.com/FolderSizeTree""", AppWinStyle.NormalFocus)
            Case "tsmiHGP"
                Shell("explorer ""https://plus.google.com/000000000000000000000""", AppWinStyle.NormalFocus)
            Case "tsmiAbout"
                About.ShowDialog()
            Case "tsmiPurchase"
                SelfService.Purchase()
            Case "tsmiRetrieve"
                Shell("explorer ""http://vendor.example/support.htm#key""", AppWinStyle.NormalFocus)
            ' Asks until the key passes VerifyKey, or until an empty answer ends the action.
            ' Declarer.licenseType is passed to VerifyKey and then read to choose the name prompt.
            Case "tsmiInput"
                Dim sDR As String
                Do
                    sDR = String.Empty
                    sDR = InputBox("If you have purchased a license, please input or paste the license key EXACTLY as shown in the license email.").Trim
                    If sDR.Length < 1 Then Exit Sub
                    If Not SelfService.VerifyKey(sDR, Declarer.licenseType) Then
                        MsgBox("Please input the correct license key.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                    Else
                        Exit Do
                    End If
                Loop
                My.MySettings.Default.key = sDR
                ' An empty name, including the one Cancel gives, asks again. The loop ends only
                ' when the name and its confirmation match.
                Do
                    If TSSIFL.Utility.General.InStrings(Declarer.licenseType, "SG", "PS", "HM") Then
                        My.MySettings.Default.user = InputBox("Please input your name:").Trim
                    Else
                        My.MySettings.Default.user = InputBox("Please input your organization/team name:").Trim
                    End If
                    If My.MySettings.Default.user.Length < 1 Then Continue Do
                    If My.MySettings.Default.user = InputBox("Please input the name again (for confirmation):").Trim Then
                        Exit Do
                    Else
                        MsgBox("Names do not match.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information)
                    End If
                Loop
                ' Save stores the key and the user name. Reloading is offered because nodes
                ' already filled with trial placeholders stay as they are until they are
                ' rescanned.
                My.MySettings.Default.Save()
                SelfService.DisplayLicense(Me)
                MsgBox("Congratulation! Registered license successfully, thank you for your support!", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                If MsgBox("Now, you must reload whole resources tree to see the 5+ levels, do you want to reload it now?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    tv.Nodes.Clear()
                    Me_Load(Me, New EventArgs)
                End If
            Case Else
        End Select
    End Sub

    Private Sub tv_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tv.NodeMouseDoubleClick
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        TSSIFL.Utility.TFile.ExecFileFolder(e.Node.Name)
    End Sub

    ''' <summary>
    ''' Recounts checked folders and files and their total size from disk. It drops list entries
    ''' whose paths no longer exist. Trial and "Cannot Compute Size" entries are counted but not
    ''' sized.
    ''' </summary>
    Private Sub UpdateCheckedSum()
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Dim upperIndex As Integer = lbCRS.Items.Count - 1
        If upperIndex > 0 Then
            Dim fCount, ffCount As Integer
            Dim fzSize, ffSize As Long
            Dim Path As String = String.Empty
            ' The loop runs backwards so that RemoveAt of a vanished entry does not skip the next
            ' one.
            For icnt As Integer = upperIndex To 1 Step -1
                Path = lbCRS.Items(icnt).ToString.Split("*")(0).Trim
                If FileIO.FileSystem.FileExists(Path) Then
                    ffCount += 1
                    If lbCRS.Items(icnt).ToString.Contains("* Trial Version Limitation") Or lbCRS.Items(icnt).ToString.Contains("* Cannot Compute Size") Then Continue For
                    ffSize += New IO.FileInfo(Path).Length
                ElseIf FileIO.FileSystem.DirectoryExists(Path) Then
                    fCount += 1
                    If lbCRS.Items(icnt).ToString.Contains("* Trial Version Limitation") Or lbCRS.Items(icnt).ToString.Contains("* Cannot Compute Size") Then Continue For
                    ' Folder sizes are read again through FileSystemObject, so the total shows the
                    ' current size on disk, not the size shown when the item was checked.
                    fzSize += CLng(New FileSystemObjectClass().GetFolder(Path).Size)
                Else
                    lbCRS.Items.RemoveAt(icnt)
                End If
            Next
            Dim f, ff As String
            ' Counts of 0 and 1 use the singular word. For example, 2 folders and 1 file give
            ' "Checked: 2 Folders / …, 1 File / …".
            If fCount > 1 Then
                f = fCount & " Folders / " & SelfService.IntelligentSize(fzSize)
            Else
                f = fCount & " Folder / " & SelfService.IntelligentSize(fzSize)
            End If
            If ffCount > 1 Then
                ff = ffCount & " Files / " & SelfService.IntelligentSize(ffSize)
            Else
                ff = ffCount & " File / " & SelfService.IntelligentSize(ffSize)
            End If
            tsslSum.Text = "Checked: " & f & ", " & ff
        Else
            tsslSum.Text = "Checked: 0 Folder / 0 Byte, 0 File / 0 Byte"
        End If
    End Sub

    ''' <summary>
    ''' Keeps lbCRS in step with the tree's check boxes. Checking adds a "path * kind * size" entry
    ''' unless a drive, an ancestor already listed or an existing entry prevents it. Unchecking
    ''' removes the entry.
    ''' </summary>
    Private Sub tv_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles tv.AfterCheck
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Drive nodes skip the existence check. A missing file or folder is removed from the tree,
        ' and nothing more is done.
        If e.Node.Level > 0 Then
            If Not CheckExisting(e.Node) Then Exit Sub
        End If
        Dim upperIndex, icnt As Integer
        If e.Node.Checked Then
            If e.Node.Level = 0 Then
                ' Setting Checked to False raises AfterCheck again, and that call runs the uncheck
                ' branch, which finds no entry to remove.
                e.Node.Checked = False
                MsgBox("1 Tree Pro uses the checked resource(s) for Deleting, Moving and Copying operations in batch mode, but these actions are not available for a drive. So, you cannot check a drive.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If FileIO.FileSystem.DirectoryExists(e.Node.Name) Then
                upperIndex = lbCRS.Items.Count - 1
                Dim Path As String = String.Empty
                For icnt = upperIndex To 1 Step -1
                    Path = lbCRS.Items(icnt).ToString.Split("*")(0).Trim.ToLower
                    ' Checking a folder first drops any listed descendants, because the folder now
                    ' covers them. It then refuses if an ancestor is already listed. The trailing
                    ' separator keeps "c:\ab" from matching "c:\abc".
                    If Path.StartsWith(e.Node.Name.ToLower & IO.Path.DirectorySeparatorChar, StringComparison.Ordinal) Then lbCRS.Items.RemoveAt(icnt)
                Next
                upperIndex = lbCRS.Items.Count - 1
                For icnt = upperIndex To 1 Step -1
                    If e.Node.Name.ToLower.StartsWith(lbCRS.Items(icnt).ToString.Split("*")(0).Trim.ToLower & IO.Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
                        e.Node.Checked = False
                        MsgBox("You have checked the parent folder of this folder, do not need to check it again.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Next
            End If
            If FileIO.FileSystem.FileExists(e.Node.Name) Then
                upperIndex = lbCRS.Items.Count - 1
                For icnt = upperIndex To 1 Step -1
                    ' A file is refused the same way as a folder when its parent folder, or any
                    ' folder above it, is already listed.
                    If e.Node.Name.ToLower.StartsWith(lbCRS.Items(icnt).ToString.Split("*")(0).Trim.ToLower & IO.Path.DirectorySeparatorChar, StringComparison.Ordinal) Then
                        e.Node.Checked = False
                        MsgBox("You have checked the parent folder of this file, do not need to check it again.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Next
            End If
            ' FindString matches the start of an entry, ignoring case. The trailing " *" keeps
            ' "c:\a" from matching an entry for "c:\ab".
            If lbCRS.FindString(e.Node.Name & " *") = -1 Then
                If FileIO.FileSystem.FileExists(e.Node.Name) Then
                    ' The node text decides whether the entry records a placeholder or a real
                    ' size. UpdateCheckedSum later looks for "* Trial Version Limitation" and "*
                    ' Cannot Compute Size" in these entries.
                    If e.Node.Text Like ("*" & My.MySettings.Default.separator & " Trial Version Limitation") Then
                        lbCRS.Items.Add(e.Node.Name & " * File * Trial Version Limitation")
                    ElseIf e.Node.Text Like "*" & My.MySettings.Default.separator & " Cannot Compute Size" Then
                        lbCRS.Items.Add(e.Node.Name & " * File * Cannot Compute Size")
                    Else
                        lbCRS.Items.Add(e.Node.Name & " * File * " & SelfService.IntelligentSize(New IO.FileInfo(e.Node.Name).Length))
                    End If
                Else
                    If e.Node.Text Like ("*" & My.MySettings.Default.separator & " Trial Version Limitation") Then
                        lbCRS.Items.Add(e.Node.Name & " * Folder * Trial Version Limitation")
                    ElseIf e.Node.Text Like "*" & My.MySettings.Default.separator & " Cannot Compute Size" Then
                        lbCRS.Items.Add(e.Node.Name & " * Folder * Cannot Compute Size")
                    Else
                        lbCRS.Items.Add(e.Node.Name & " * Folder * " & SelfService.IntelligentSize(CLng(New FileSystemObjectClass().GetFolder(e.Node.Name).Size)))
                    End If
                End If
            End If
        Else
            upperIndex = lbCRS.Items.Count - 1
            For icnt = upperIndex To 1 Step -1
                ' The comparison ignores case, so an entry survives a change in the case of the
                ' path.
                If lbCRS.Items(icnt).ToString.Split("*")(0).Trim.ToLower = e.Node.Name.ToLower Then lbCRS.Items.RemoveAt(icnt)
            Next
        End If
        ' Selects the first real entry when nothing is selected, and never the header.
        If lbCRS.Items.Count > 1 And lbCRS.SelectedIndex < 0 Then lbCRS.SelectedIndex = 1
        UpdateCheckedSum()
    End Sub

    ''' <summary>
    ''' Undoes WaitPrompt: restores the cursor, re-enables the form and hides lProgress.
    ''' </summary>
    Private Sub AfterPrompt()
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        With Me
            Windows.Forms.Cursor.Current = Cursors.Default
            .Enabled = True
            .lProgress.Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Checks whether or not a resource (file/folder) really exists in a disk.
    ''' </summary>
    ''' <param name="tn">The tree node.</param>
    Private Function CheckExisting(ByRef tn As TreeNode) As Boolean
        ' When the path is missing, the method also shows a message and removes the node from the
        ' tree, so a caller must stop using tn after a False result.
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        If FileIO.FileSystem.FileExists(tn.Name) Or FileIO.FileSystem.DirectoryExists(tn.Name) Then
            Return True
        Else
            MsgBox(tn.Name & vbNewLine & "no longer exists and will be removed.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
            tn.Remove()
            Return False
        End If
    End Function

    ''' <summary>
    ''' Checks whether or not a resource (file/folder) is stored in a ROM drive (CD-ROM). 
    ''' </summary>
    Private Function CheckROMResources() As Boolean
        ' Stops at the first checked item on a CD, after telling the user which one. Paths that
        ' exist as neither a file nor a folder are skipped. A True result makes delete and move
        ' abort before changing anything.
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Dim hasROMD As Boolean = False
        Dim Path As String = String.Empty
        For Each o As Object In lbCRS.Items
            If o.ToString = "Checked Node(s). <Click> (Un)select, <Ctrl+D> Remove" Then Continue For
            Path = o.ToString.Split("*")(0).Trim
            If FileIO.FileSystem.FileExists(Path) Then
                Dim fr As IWshRuntimeLibrary.File = New FileSystemObjectClass().GetFile(Path)
                If fr.Drive.DriveType = DriveTypeConst.CDRom Then
                    MsgBox("Cannot do this for '" & Path & "' due to it is stored in a ROM drive.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                    hasROMD = True
                    Exit For
                End If
            ElseIf FileIO.FileSystem.DirectoryExists(Path) Then
                Dim fo As Folder = New FileSystemObjectClass().GetFolder(Path)
                If fo.Drive.DriveType = DriveTypeConst.CDRom Then
                    MsgBox("Cannot do this for '" & Path & "' due to it is stored in a ROM drive.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
                    hasROMD = True
                    Exit For
                End If
            End If
        Next
        Return hasROMD
    End Function

    Private Sub tsslLicense_Click(sender As Object, e As EventArgs) Handles tsslLicense.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' The license label starts a purchase only while no license type is set, which is the same
        ' condition that marks trial mode elsewhere.
        If Declarer.licenseType.Length < 1 Then SelfService.Purchase()
    End Sub
End Class
