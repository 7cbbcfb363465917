' Stand-in for the VB6 DriveListBox, DirListBox and FileListBox of
' Microsoft.VisualBasic.Compatibility, which is not on this machine. A drive is a folder named
' like "C:" in the folder the program is started from; paths are written the Windows way
' ("C:\Folder") and read through System.IO with each \ as /.

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class DriveListBox
        Inherits Global.System.Windows.Forms.ComboBox

        Public Sub New()
            DropDownStyle = Global.System.Windows.Forms.ComboBoxStyle.DropDownList
            Dim Folders() As String = IO.Directory.GetDirectories(IO.Directory.GetCurrentDirectory())
            Array.Sort(Folders, StringComparer.OrdinalIgnoreCase)
            For Each Folder As String In Folders
                Dim Name As String = LCase(IO.Path.GetFileName(Folder))
                If Name Like "[a-z]:" AndAlso Not Items.Contains(Name) Then Items.Add(Name)
            Next
        End Sub

        ''' <summary>
        ''' Reads the picked drive as VB6 does, "c:" with a lower-case letter. Set from "C:" or
        ''' "C:\"; a drive that is not listed raises "Device unavailable".
        ''' </summary>
        Public Property Drive() As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(ByVal value As String)
                Dim Index As Integer = Items.IndexOf(LCase(Strings.Left(value, 2)))
                If Index < 0 Then Throw New IO.IOException("Device unavailable")
                SelectedIndex = Index
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Lists the open folder's ancestors, itself and its subfolders. A double-click opens the
    ''' folder under the mouse before the DoubleClick event is raised.
    ''' </summary>
    Public Class DirListBox
        Inherits Global.System.Windows.Forms.ListBox

        Private ReadOnly Folders As New Collections.Generic.List(Of String)
        Private _Path As String = ""

        Public Property Path() As String
            Get
                Return _Path
            End Get
            Set(ByVal value As String)
                value = UCase(Strings.Left(value, 1)) & Mid(value, 2)
                If Len(value) > 3 AndAlso value.EndsWith("\") Then value = Strings.Left(value, Len(value) - 1)
                Dim Children() As String = IO.Directory.GetDirectories(value.Replace("\", "/"))
                _Path = value
                Folders.Clear()
                Items.Clear()
                Dim Parts() As String = Split(value.TrimEnd("\"c), "\")
                For Level As Integer = 0 To UBound(Parts)
                    Folders.Add(String.Join("\", Parts, 0, Level + 1) & IIf(Level = 0, "\", ""))
                    Items.Add(Space(Level * 2) & IIf(Level = 0, LCase(Parts(0)) & "\", Parts(Level)))
                Next
                Array.Sort(Children, StringComparer.OrdinalIgnoreCase)
                For Each Child As String In Children
                    Dim Name As String = IO.Path.GetFileName(Child)
                    Folders.Add(value.TrimEnd("\"c) & "\" & Name)
                    Items.Add(Space(Parts.Length * 2) & Name)
                Next
            End Set
        End Property

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            If SelectedIndex >= 0 Then Path = Folders(SelectedIndex)
            MyBase.OnDoubleClick(e)
        End Sub
    End Class

    ''' <summary>
    ''' Lists the names of the files in Path that match Pattern, leaving out Hidden and System
    ''' ones; Refresh lists them again. A Path that can't be listed raises an error and leaves the
    ''' old one in place, as VB6's "Path not found" does.
    ''' </summary>
    Public Class FileListBox
        Inherits Global.System.Windows.Forms.ListBox

        Private _Path As String = ""
        Private _Pattern As String = "*.*"

        Public Property Path() As String
            Get
                Return _Path
            End Get
            Set(ByVal value As String)
                IO.Directory.GetFiles(value.Replace("\", "/"), _Pattern)
                _Path = value
                Refresh()
            End Set
        End Property

        Public Property Pattern() As String
            Get
                Return _Pattern
            End Get
            Set(ByVal value As String)
                _Pattern = value
                Refresh()
            End Set
        End Property

        Public Overrides Sub Refresh()
            MyBase.Refresh()
            If _Path = "" Then Exit Sub
            Items.Clear()
            Dim Files() As String = IO.Directory.GetFiles(_Path.Replace("\", "/"), _Pattern)
            Array.Sort(Files, StringComparer.OrdinalIgnoreCase)
            For Each File As String In Files
                If (IO.File.GetAttributes(File) And (IO.FileAttributes.Hidden Or IO.FileAttributes.System)) = 0 Then
                    Items.Add(IO.Path.GetFileName(File))
                End If
            Next
        End Sub
    End Class
End Namespace
