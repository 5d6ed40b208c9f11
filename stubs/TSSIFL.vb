' Stand-in for the maker's utility library (TSSIFL), which is not to be had here. Only the
' members the program calls are here.
Namespace TSSIFL.Utility

    Public Class General

        ' True when value equals one of the candidates.
        Public Shared Function InStrings(ByVal value As String, ByVal ParamArray candidates() As String) As Boolean
            Return Array.IndexOf(candidates, value) >= 0
        End Function
    End Class

    Public Class TFile

        ' Opens a file or folder the way the desktop does, through explorer.
        Public Shared Sub ExecFileFolder(ByVal path As String)
            Shell("explorer """ & path & """", AppWinStyle.NormalFocus)
        End Sub

        ' Shows a resource's properties in a message owned by the given window.
        Public Shared Sub ShowProperty(ByVal owner As IntPtr, ByVal path As String)
            Dim fsi As IO.FileSystemInfo
            Dim kind, size As String
            If IO.File.Exists(path) Then
                fsi = New IO.FileInfo(path)
                kind = "File"
                size = CType(fsi, IO.FileInfo).Length & " bytes"
            Else
                fsi = New IO.DirectoryInfo(path)
                kind = "Folder"
                size = New IWshRuntimeLibrary.FileSystemObjectClass().GetFolder(path).Size & " bytes"
            End If
            Dim text As String = "Name: " & fsi.Name & vbNewLine &
                "Location: " & IO.Path.GetDirectoryName(fsi.FullName.TrimEnd(IO.Path.DirectorySeparatorChar)) & vbNewLine &
                "Kind: " & kind & vbNewLine &
                "Size: " & size & vbNewLine &
                "Created: " & fsi.CreationTime & vbNewLine &
                "Modified: " & fsi.LastWriteTime & vbNewLine &
                "Accessed: " & fsi.LastAccessTime & vbNewLine &
                "Attributes: " & fsi.Attributes.ToString
            MessageBox.Show(Control.FromHandle(owner), text, fsi.Name & " Properties", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub
    End Class
End Namespace
