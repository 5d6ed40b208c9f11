' Stand-in for Windows Script Host's file system object (IWshRuntimeLibrary), which is COM and
' not on this system. Only the members the program calls are here, doing the real work on the
' local file system.
Namespace IWshRuntimeLibrary

    Public Enum DriveTypeConst
        UnknownType = 0
        Removable = 1
        Fixed = 2
        Remote = 3
        CDRom = 4
        RamDisk = 5
    End Enum

    Public Class FileSystemObjectClass

        Public Function GetFolder(ByVal FolderPath As String) As Folder
            If Not IO.Directory.Exists(FolderPath) Then Throw New IO.DirectoryNotFoundException(FolderPath)
            Return New Folder(New IO.DirectoryInfo(FolderPath))
        End Function

        Public Function GetFile(ByVal FilePath As String) As File
            If Not IO.File.Exists(FilePath) Then Throw New IO.FileNotFoundException(FilePath)
            Return New File(New IO.FileInfo(FilePath))
        End Function

        ''' <summary>
        ''' Any path is accepted here and resolved to the mount that holds it, whereas the Windows
        ''' Script Host GetDrive accepts only a drive letter, with optional colon and separator, or
        ''' a network share, and raises an error for other forms.
        ''' </summary>
        Public Function GetDrive(ByVal DriveSpec As String) As Drive
            Return New Drive(DriveSpec)
        End Function
    End Class

    Public Class Drive
        Private ReadOnly mount As IO.DriveInfo

        ' The drive is the mount that holds the path: the longest mount point that starts it.
        Friend Sub New(ByVal path As String)
            path = IO.Path.GetFullPath(path)
            For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
                If path.StartsWith(d.Name) And (mount Is Nothing OrElse d.Name.Length > mount.Name.Length) Then mount = d
            Next
        End Sub

        Public ReadOnly Property DriveType As DriveTypeConst
            Get
                Select Case mount.DriveType
                    Case IO.DriveType.CDRom : Return DriveTypeConst.CDRom
                    Case IO.DriveType.Network : Return DriveTypeConst.Remote
                    Case IO.DriveType.Removable : Return DriveTypeConst.Removable
                    Case IO.DriveType.Ram : Return DriveTypeConst.RamDisk
                    Case IO.DriveType.Fixed : Return DriveTypeConst.Fixed
                End Select
                Return DriveTypeConst.UnknownType
            End Get
        End Property

        ' The source of a network mount, as the system's mount table gives it.
        Public ReadOnly Property ShareName As String
            Get
                ShareName = String.Empty
                If DriveType <> DriveTypeConst.Remote Then Exit Property
                For Each line As String In IO.File.ReadAllLines("/proc/mounts")
                    Dim fields() As String = line.Split(" "c)
                    If fields(1).Replace("\040", " ").TrimEnd("/"c) = mount.Name.TrimEnd("/"c) Then ShareName = fields(0).Replace("\040", " ")
                Next
            End Get
        End Property
    End Class

    ' What a folder and a file have in common.
    Public MustInherit Class Item
        Protected ReadOnly info As IO.FileSystemInfo

        Friend Sub New(ByVal info As IO.FileSystemInfo)
            Me.info = info
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return info.Name
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                Return info.FullName
            End Get
        End Property

        Public ReadOnly Property Drive As Drive
            Get
                Return New Drive(info.FullName)
            End Get
        End Property
    End Class

    Public Class Folder
        Inherits Item

        Friend Sub New(ByVal info As IO.DirectoryInfo)
            MyBase.New(info)
        End Sub

        ' The bytes of every file below the folder. Linked folders are not followed, and any part
        ' that can't be read raises an error.
        Public ReadOnly Property Size As Long
            Get
                Return SizeOf(CType(info, IO.DirectoryInfo))
            End Get
        End Property

        Private Shared Function SizeOf(ByVal dir As IO.DirectoryInfo) As Long
            Dim total As Long = 0
            For Each fsi As IO.FileSystemInfo In dir.GetFileSystemInfos()
                If TypeOf fsi Is IO.FileInfo Then
                    total += CType(fsi, IO.FileInfo).Length
                ElseIf (fsi.Attributes And IO.FileAttributes.ReparsePoint) = 0 Then
                    total += SizeOf(CType(fsi, IO.DirectoryInfo))
                End If
            Next
            Return total
        End Function

        Public ReadOnly Property SubFolders As Folders
            Get
                SubFolders = New Folders()
                For Each d As IO.DirectoryInfo In CType(info, IO.DirectoryInfo).GetDirectories()
                    SubFolders.Add(New Folder(d))
                Next
            End Get
        End Property

        Public ReadOnly Property Files As Files
            Get
                Files = New Files()
                For Each f As IO.FileInfo In CType(info, IO.DirectoryInfo).GetFiles()
                    Files.Add(New File(f))
                Next
            End Get
        End Property
    End Class

    Public Class File
        Inherits Item

        Friend Sub New(ByVal info As IO.FileInfo)
            MyBase.New(info)
        End Sub

        Public ReadOnly Property Size As Long
            Get
                Return CType(info, IO.FileInfo).Length
            End Get
        End Property
    End Class

    Public Class Folders
        Inherits List(Of Folder)
    End Class

    Public Class Files
        Inherits List(Of File)
    End Class
End Namespace
