''' <summary>
''' Lays out what the start script lays out for the program (drive C:, the Run key, explorer on
''' PATH, the default skins under the names libgdiplus reads) in the test's own folder and its
''' own registry, gives each test new settings, an empty Draritra\Lock and new forms, and clears
''' them all afterwards.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Const LockKey As String = "Draritra\Lock"
    Protected Const RunKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
    Protected Shared ReadOnly Drive As String = IO.Path.Combine(Environment.CurrentDirectory, "C:")
    Protected Shared ReadOnly Database As String = IO.Path.Combine(Environment.CurrentDirectory, "QS.dll")
    Protected ReadOnly Answers As New Dialogs()

    Shared Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", IO.Path.Combine(Environment.CurrentDirectory, "registry"))
        Dim Stubs As String = IO.Path.GetFullPath(IO.Path.Combine(Environment.CurrentDirectory, "../../../../../stubs"))
        Environment.SetEnvironmentVariable("PATH", Stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        MakeDrive("C")
        For Each Skin As String In IO.Directory.GetFiles(Environment.CurrentDirectory, "*.bmp")
            ' cp, as MONO_IOMAP would read the name with \ back as the skin itself.
            Process.Start("cp", """" & Skin & """ """ & Environment.CurrentDirectory & "\" & IO.Path.GetFileName(Skin) & """").WaitForExit()
        Next
    End Sub

    Protected Sub New()
        ' Each setting back to its default, as on a first start (Mono's Reset reloads the saved ones).
        For Each Setting As Configuration.SettingsProperty In Settings.Properties
            Settings(Setting.Name) = If(Setting.DefaultValue Is Nothing, Activator.CreateInstance(Setting.PropertyType), _
                ComponentModel.TypeDescriptor.GetConverter(Setting.PropertyType).ConvertFromInvariantString(CStr(Setting.DefaultValue)))
        Next
        Registry.LocalMachine.CreateSubKey(RunKey).Close()
        Registry.ClassesRoot.CreateSubKey(LockKey).Close()
        IO.Directory.CreateDirectory(Drive)
        IO.File.Delete("explorer.log")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answers.Dispose()
        For Each Form As Form In Application.OpenForms.Cast(Of Form).ToList()
            Form.Dispose()
        Next
        Registry.ClassesRoot.DeleteSubKeyTree("Draritra", False)
        Registry.LocalMachine.DeleteSubKeyTree(RunKey, False)
        For Each Item As String In IO.Directory.GetFileSystemEntries(Drive)
            IO.File.SetAttributes(Item, IO.FileAttributes.Normal)
            If IO.Directory.Exists(Item) Then IO.Directory.Delete(Item, True) Else IO.File.Delete(Item)
        Next
        Using Connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Database)
            Connection.Open()
            Call New Mono.Data.Sqlite.SqliteCommand("DELETE FROM Hidden", Connection).ExecuteNonQuery()
        End Using
    End Sub

    Friend Shared ReadOnly Property Forms() As Global.QwikSecure.My.MyProject.MyForms
        Get
            Return Global.QwikSecure.My.MyProject.Forms
        End Get
    End Property

    Friend Shared ReadOnly Property Settings() As Global.QwikSecure.My.MySettings
        Get
            Return Global.QwikSecure.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Starts the program as MyApplication does: its main form, shown.</summary>
    Friend Shared Function Start() As Global.QwikSecure.MainForm
        Forms.MainForm.Show()
        Application.DoEvents()
        Return Forms.MainForm
    End Function

    ''' <summary>Makes drive Letter as the start script lays it out: a folder "D:", linked from "d:".</summary>
    Protected Shared Function MakeDrive(ByVal Letter As String) As String
        Dim Folder As String = IO.Path.Combine(Environment.CurrentDirectory, Letter & ":")
        IO.Directory.CreateDirectory(Folder)
        Process.Start("ln", "-sfn " & Letter & ": " & LCase(Letter) & ":").WaitForExit()
        Return Folder
    End Function

    ''' <summary>Makes a folder or file under drive C: and gives its Windows path.</summary>
    Protected Shared Function MakeItem(ByVal Name As String, Optional ByVal IsFile As Boolean = False) As String
        Dim Local As String = IO.Path.Combine(Drive, Name.Replace("\", "/"))
        If IsFile Then IO.File.WriteAllText(Local, "data") Else IO.Directory.CreateDirectory(Local)
        Return "C:\" & Name
    End Function

    Protected Shared Function IsReadOnly(ByVal Name As String) As Boolean
        Return (IO.File.GetAttributes(IO.Path.Combine(Drive, Name.Replace("\", "/"))) And IO.FileAttributes.ReadOnly) <> 0
    End Function

    ''' <summary>Writes a hidden item's key as CreateRegKey does.</summary>
    Protected Shared Sub WriteLockKey(ByVal QSID As Integer, ByVal Folder As String, ByVal File As String, ByVal Password As String, ByVal OrigAtt As Integer)
        Using Key As RegistryKey = Registry.ClassesRoot.CreateSubKey(LockKey & "\" & QSID)
            Key.SetValue("Folder", Folder)
            Key.SetValue("File", File)
            Key.SetValue("OrigAtt", CStr(OrigAtt))
            Key.SetValue("Password", Password)
        End Using
    End Sub

    Protected Shared Function LockKeys() As String()
        Using Key As RegistryKey = Registry.ClassesRoot.OpenSubKey(LockKey)
            Return Key.GetSubKeyNames().OrderBy(Function(Name) CInt(Name)).ToArray()
        End Using
    End Function

    ''' <summary>Table Hidden as "QSID PathName FileName", read straight from QS.dll.</summary>
    Protected Shared Function HiddenRows() As String()
        Dim Rows As New List(Of String)
        Using Connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Database)
            Connection.Open()
            Using Command As New Mono.Data.Sqlite.SqliteCommand("SELECT QSID, PathName, FileName FROM Hidden ORDER BY QSID", Connection)
                Using Reader = Command.ExecuteReader()
                    While Reader.Read()
                        Rows.Add(Reader(0) & " " & Reader(1) & " " & Reader(2))
                    End While
                End Using
            End Using
        End Using
        Return Rows.ToArray()
    End Function

    ''' <summary>Calls a control's protected On... method, as a user's click or key would.</summary>
    Protected Shared Sub Raise(ByVal Control As Control, ByVal Method As String, Optional ByVal Args As EventArgs = Nothing)
        Control.GetType().GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, _
            New Type() {If(Args Is Nothing, GetType(EventArgs), Args.GetType())}, Nothing).Invoke(Control, New Object() {If(Args, EventArgs.Empty)})
        Application.DoEvents()
    End Sub

    Protected Shared Sub ClickLink(ByVal Link As LinkLabel)
        Raise(Link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Link.Links(0)))
    End Sub

    ''' <summary>The addresses the explorer stand-in was asked to open, once Shell's process has run.</summary>
    Protected Shared Function Opened() As String
        Dim Waited As Integer = 0
        While Not IO.File.Exists("explorer.log") AndAlso Waited < 5000
            Threading.Thread.Sleep(100) : Waited += 100
        End While
        Return If(IO.File.Exists("explorer.log"), IO.File.ReadAllText("explorer.log").Trim(), "")
    End Function
End Class
