' Stand-in for the Scripting.FileSystemObject COM class (scrrun.dll), which there is no COM to
' make here. CreateObject("Scripting.FileSystemObject") makes this class of the program, as its
' full name fits. Only GetFolder, GetFile and their Attributes are here, read and set through
' System.IO with each \ of a Windows path as /, so "C:\Folder" is the folder C:/Folder here.

Namespace Global.Scripting

    Public Class FileSystemObject

        Public Function GetFolder(ByVal FolderPath As String) As FileSystemItem
            If (IO.File.GetAttributes(FolderPath.Replace("\", "/")) And IO.FileAttributes.Directory) = 0 Then
                Throw New IO.DirectoryNotFoundException("Path not found")
            End If
            Return New FileSystemItem(FolderPath.Replace("\", "/"))
        End Function

        Public Function GetFile(ByVal FilePath As String) As FileSystemItem
            If (IO.File.GetAttributes(FilePath.Replace("\", "/")) And IO.FileAttributes.Directory) <> 0 Then
                Throw New IO.FileNotFoundException("File not found")
            End If
            Return New FileSystemItem(FilePath.Replace("\", "/"))
        End Function
    End Class

    ''' <summary>
    ''' A Folder or File object. Attributes uses FSO's bits, the same as FileAttributes': only
    ''' ReadOnly, Hidden, System and Archive can be set, and the other bits of a new value are
    ''' ignored.
    ''' </summary>
    Public Class FileSystemItem
        Private Const Settable As Integer = IO.FileAttributes.ReadOnly Or IO.FileAttributes.Hidden Or _
            IO.FileAttributes.System Or IO.FileAttributes.Archive
        Private ReadOnly Path As String

        Friend Sub New(ByVal Path As String)
            Me.Path = Path
        End Sub

        Public Property Attributes() As Integer
            Get
                Return IO.File.GetAttributes(Path) And Not IO.FileAttributes.Normal
            End Get
            Set(ByVal value As Integer)
                Dim Kept As Integer = Attributes And Not Settable
                IO.File.SetAttributes(Path, CType(Kept Or (value And Settable), IO.FileAttributes))
            End Set
        End Property
    End Class
End Namespace
