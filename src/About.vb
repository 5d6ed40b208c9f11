Public Class About

    Private Sub About_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        With My.Application.Info
            Me.Text = "About " & .ProductName
            lProduct.Text = .ProductName
            lVersion.Text = "Version " & .Version.ToString
            lCopyright.Text = .Copyright
        End With
    End Sub
End Class
