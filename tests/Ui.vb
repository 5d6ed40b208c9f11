Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs test code on one UI thread with a message loop, answers the modal dialogs that the code
' opens from a timer on that thread, and keeps what each dialog said.
Module Ui
    Private host As Form
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Public ReadOnly Said As New List(Of String)
    Public ReadOnly Opened As String = Path.Combine(Path.GetTempPath(), "fst-explorer.log")

    Public Sub Run(ByVal action As Action)
        If host Is Nothing Then
            ' An explorer on PATH that logs what it was asked to open.
            Dim dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "fst-bin")).FullName
            File.WriteAllText(Path.Combine(dir, "explorer"), "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & Opened & "'" & vbLf)
            Process.Start("chmod", "+x " & Path.Combine(dir, "explorer")).WaitForExit()
            Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
            Dim ready As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    host = New Form()
                                    host.CreateControl()
                                    Dim h As IntPtr = host.Handle
                                    Dim ticker As New Windows.Forms.Timer With {.Interval = 150}
                                    AddHandler ticker.Tick, AddressOf Answer
                                    ticker.Start()
                                    ready.Set()
                                    Application.Run()
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            ready.WaitOne()
        End If
        Dim err As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              err = ex
                                          End Try
                                      End Sub))
        If err IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ' Queues how the next dialogs are answered, in order.
    Public Sub Reply(ByVal ParamArray steps() As Action(Of Form))
        answers.Clear()
        Said.Clear()
        For Each s As Action(Of Form) In steps
            answers.Enqueue(s)
        Next
    End Sub

    Public Function Press(ByVal button As String) As Action(Of Form)
        Return Sub(f) Click(f, button)
    End Function

    Public Function Type(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   Controls(f).OfType(Of TextBox)().First().Text = text
                   Click(f, "OK")
               End Sub
    End Function

    Public Function Pick(ByVal folder As String) As Action(Of Form)
        Return Sub(f)
                   Dim tree As Control = Controls(f).First(Function(c) c.GetType().Name = "FolderBrowserTreeView")
                   Dim dialog As FolderBrowserDialog = tree.GetType().GetField("parentDialog", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(tree)
                   dialog.SelectedPath = folder
                   Click(f, "OK")
               End Sub
    End Function

    Public Sub Click(ByVal f As Form, ByVal button As String)
        Controls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = button).PerformClick()
    End Sub

    Public Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Said.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
            If answers.Count > 0 Then
                answers.Dequeue()(f)
            Else
                f.Close()
            End If
            Exit For
        Next
    End Sub

    ' Shows the program's main form as the program starts it, runs the action on it on the UI
    ' thread, and closes it.
    Public Sub Session(ByVal action As Action(Of Main))
        Run(Sub()
                Dim m As Main = My.MyProject.Forms.Main
                m.Show()
                Try
                    action(m)
                Finally
                    m.Close()
                End Try
            End Sub)
    End Sub

    ' What explorer was asked to open so far, a line each.
    Public Function Log() As String()
        Dim lines As String() = {}
        ' Shell does not wait for explorer, so its line may come a moment later.
        For i As Integer = 1 To 20
            If File.Exists(Opened) Then lines = File.ReadAllLines(Opened)
            Thread.Sleep(50)
        Next
        Return lines
    End Function

    Public Sub Key(ByVal c As Control, ByVal keyData As Keys)
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(keyData)})
    End Sub

    ' The right list's entries after its header.
    Public Function Entries(ByVal m As Main) As String()
        Return m.lbCRS.Items.Cast(Of Object)().Skip(1).Select(Function(o) o.ToString()).ToArray()
    End Function

    Public Sub Check(ByVal m As Main, ByVal ParamArray paths() As String)
        For Each p As String In paths
            Node(m, p).Checked = True
        Next
    End Sub

    ' Selects each folder from the drive down to the path, loading it, and returns its node.
    Public Function Node(ByVal m As Main, ByVal target As String) As TreeNode
        Dim chain As New List(Of String)
        Dim p As String = target
        Do While p IsNot Nothing
            chain.Insert(0, p)
            p = Path.GetDirectoryName(p)
        Loop
        Dim found As TreeNode = Nothing
        For Each step1 As String In chain
            Dim hits() As TreeNode = m.tv.Nodes.Find(step1, True)
            If hits.Length = 0 Then Continue For
            found = hits(0)
            m.tv.SelectedNode = found
        Next
        Return found
    End Function

    ' A new folder in the temporary directory holding the given files (name, bytes); a name
    ' ending in "/" is a folder.
    Public Function Make(ByVal ParamArray items() As String) As String
        Dim root As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "fst" & Guid.NewGuid().ToString("N").Substring(0, 8))).FullName
        For Each item As String In items
            Dim parts() As String = item.Split("="c)
            Dim full As String = Path.Combine(root, parts(0))
            If full.EndsWith("/") Then
                Directory.CreateDirectory(full)
            Else
                Directory.CreateDirectory(Path.GetDirectoryName(full))
                File.WriteAllText(full, New String("x"c, CInt(parts(1))))
            End If
        Next
        Return root
    End Function
End Module
