' Stand-in for the Windows scripting runtime's file system object (a COM library that this
' host lacks). Only the members that the program calls, doing the work through System.IO.
Imports System.IO

Namespace Scripting

    Public Interface IFolder
        ReadOnly Property Path() As String
        ReadOnly Property Size() As Long
    End Interface

    Public Interface IFileSystem3
        ReadOnly Property Drives() As Drives
        Function FileExists(ByVal FileSpec As String) As Boolean
        Function GetFolder(ByVal FolderPath As String) As IFolder
        Function CreateFolder(ByVal Path As String) As IFolder
    End Interface

    ''' <summary>One drive, named by its root ("C:\" on Windows, "/" here).</summary>
    Public Class Drive
        Private ReadOnly info As DriveInfo

        Friend Sub New(ByVal root As String)
            info = New DriveInfo(root)
        End Sub

        Public ReadOnly Property TotalSize() As Long
            Get
                Return info.TotalSize
            End Get
        End Property

        ''' <summary>The space that the current user may use.</summary>
        Public ReadOnly Property FreeSpace() As Long
            Get
                Return info.AvailableFreeSpace
            End Get
        End Property
    End Class

    Public Class Drives
        Default Public ReadOnly Property Item(ByVal Key As Object) As Drive
            Get
                Return New Drive(CStr(Key))
            End Get
        End Property
    End Class

    Public Class Folder
        Implements IFolder
        Private ReadOnly info As DirectoryInfo

        Friend Sub New(ByVal path As String)
            info = New DirectoryInfo(path)
            If Not info.Exists Then Throw New DirectoryNotFoundException("Path not found: " & path)
        End Sub

        Public ReadOnly Property Path() As String Implements IFolder.Path
            Get
                Return info.FullName
            End Get
        End Property

        ''' <summary>The bytes of every file in the folder and all its subfolders.</summary>
        Public ReadOnly Property Size() As Long Implements IFolder.Size
            Get
                Dim total As Long = 0
                For Each f As FileInfo In info.GetFiles("*", SearchOption.AllDirectories)
                    total += f.Length
                Next
                Return total
            End Get
        End Property
    End Class

    Public Class FileSystemObjectClass
        Implements IFileSystem3

        Public ReadOnly Property Drives() As Drives Implements IFileSystem3.Drives
            Get
                Return New Drives()
            End Get
        End Property

        Public Function FileExists(ByVal FileSpec As String) As Boolean Implements IFileSystem3.FileExists
            Return File.Exists(FileSpec)
        End Function

        Public Function GetFolder(ByVal FolderPath As String) As IFolder Implements IFileSystem3.GetFolder
            Return New Folder(FolderPath)
        End Function

        ''' <summary>Fails when the folder is already there, as the scripting runtime does.</summary>
        Public Function CreateFolder(ByVal Path As String) As IFolder Implements IFileSystem3.CreateFolder
            If Directory.Exists(Path) Then Throw New IOException("File already exists: " & Path)
            Directory.CreateDirectory(Path)
            Return New Folder(Path)
        End Function
    End Class

    Public Class FileSystemObject
        Inherits FileSystemObjectClass
    End Class

End Namespace
