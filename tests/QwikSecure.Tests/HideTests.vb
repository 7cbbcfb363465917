''' <summary>
''' Drives the Hide screen the way a user would: OpenHide clicks the main screen's Hide button,
''' OpenFolder double-clicks a line of the folder list, and the answers queued in Answers reply to
''' each dialog in turn while the message texts are collected. Each test then checks those texts,
''' the rows from HiddenRows, the keys under LockKey and the items' attributes, both for items that
''' get hidden and for items the screen refuses.
''' </summary>
Public Class HideTests
    Inherits ProgramTest

    ''' <summary>Opens the Hide screen from the main screen, as the Hide button does.</summary>
    Private Shared Function OpenHide() As Global.QwikSecure.HideItem
        Start().ShowLocked.PerformClick()
        Application.DoEvents()
        Return Forms.HideItem
    End Function

    ''' <summary>Double-clicks the line of the folder list that shows Name.</summary>
    Private Shared Sub OpenFolder(ByVal Screen As Global.QwikSecure.HideItem, ByVal Name As String)
        ' Folder list lines are indented two spaces per level, so trimming leaves the bare name;
        ' FindIndex gives -1 when no line matches.
        Screen.DirListBoxLock.SelectedIndex = Screen.DirListBoxLock.Items.Cast(Of String).ToList().FindIndex(Function(Line) Line.Trim() = Name)
        ' The list's OnDoubleClick opens the selected folder before raising DoubleClick, which is
        ' the event the screen reacts to.
        Raise(Screen.DirListBoxLock, "OnDoubleClick")
    End Sub

    <Fact>
    Public Sub HideAFolderRecordsItAndChangesItsAttributes()
        MakeItem("Docs")
        Dim Screen = OpenHide()
        OpenFolder(Screen, "Docs")
        Assert.Equal("C:\Docs", Screen.lblPathDesc.Text)
        ' Taken in order: Yes answers the confirmation, secret matches no button caption so it is
        ' typed into the password box and accepted, and OK closes the final message.
        Answers.Add("Yes", "secret", "OK")
        Screen.ButtonLock.PerformClick()

        ' Only message boxes add to Messages, so the password prompt leaves no entry here.
        Assert.Equal({"Hide The C:\Docs Folder" & vbCrLf & vbCrLf & "Are You Sure?", "The Folder C:\Docs Has Been Hidden."}, Answers.Messages)
        Assert.Equal({"1 C:\Docs {Folder Only}"}, HiddenRows())
        Assert.True(IsReadOnly("Docs"))
        Using Key As RegistryKey = Registry.ClassesRoot.OpenSubKey(LockKey & "\1")
            Assert.Equal("C:\Docs", Key.GetValue("Folder"))
            Assert.Equal("{Folder Only}", Key.GetValue("File"))
            ' 16 is the Directory attribute bit, the whole of a plain folder's attributes before
            ' hiding.
            Assert.Equal("16", Key.GetValue("OrigAtt"))
            Assert.NotEqual("secret", Key.GetValue("Password"))
        End Using
        Assert.Equal("C:\", Screen.lblPathDesc.Text)

        ' Hiding the same folder again is refused and adds neither a row nor a key.
        OpenFolder(Screen, "Docs")
        Answers.Add("Yes", "secret", "OK")
        Screen.ButtonLock.PerformClick()
        Assert.Equal("The C:\Docs Folder Has Already Been Hidden.", Answers.Messages.Last())
        Assert.Single(HiddenRows())
        Assert.Single(LockKeys())
    End Sub

    <Fact>
    Public Sub HideAFilePickedInTheFileList()
        MakeItem("Docs")
        MakeItem("Docs\a.txt", True)
        Dim Screen = OpenHide()
        OpenFolder(Screen, "Docs")
        Screen.FileListBoxLock.SelectedIndex = Screen.FileListBoxLock.Items.IndexOf("a.txt")
        Raise(Screen.FileListBoxLock, "OnDoubleClick")
        Assert.Equal("a.txt", Screen.lblFileDesc.Text)
        ' With an application password set, no password is asked for, so only Yes and OK are
        ' queued.
        Settings.AppPassword = "apppass"
        Answers.Add("Yes", "OK")
        Screen.ButtonLock.PerformClick()

        Assert.Equal("The File a.txt Has Been Hidden.", Answers.Messages.Last())
        Assert.Equal({"1 C:\Docs a.txt"}, HiddenRows())
        Assert.True(IsReadOnly("Docs\a.txt"))
        ' Only the file's attributes change; its folder keeps its own.
        Assert.False(IsReadOnly("Docs"))
    End Sub

    <Theory>
    <InlineData("", "C:\ Is A Root Drive And Can't Be Hidden")>
    <InlineData("WUTemp", "C:\WUTemp Is A System Folder And Can't Be Hidden")>
    <InlineData("Program Files", " Is A File In A System Folder And Can't Be Hidden")>
    <InlineData("Tools QwikSecure", "C:\Tools QwikSecure Is QwikSecure's Folder And Can't Be Hidden")>
    Public Sub ExcludedFoldersAreRefused(ByVal Name As String, ByVal Message As String)
        If Name <> "" Then MakeItem(Name)
        Dim Screen = OpenHide()
        ' The root has no folder line to open, so the path label is set directly.
        If Name <> "" Then OpenFolder(Screen, Name) Else Screen.lblPathDesc.Text = "C:\"
        ' The refusal message takes the default OK once the queue is empty.
        Answers.Add("Yes")
        Screen.ButtonLock.PerformClick()
        Assert.Equal(Message, Answers.Messages.Last())
        Assert.Empty(HiddenRows())
        Assert.Empty(LockKeys())
    End Sub

    <Fact>
    Public Sub NoPasswordHidesNothing()
        MakeItem("Docs")
        MakeItem("Docs\a.txt", True)
        IO.File.SetAttributes(IO.Path.Combine(Drive, "Docs/a.txt"), IO.FileAttributes.ReadOnly)
        Dim Screen = OpenHide()
        OpenFolder(Screen, "Docs")
        ' The empty answer matches no button, so it is typed into the password box as an empty
        ' password.
        Answers.Add("Yes", "", "OK")
        Screen.ButtonLock.PerformClick()
        ' Index 0 is the confirmation; the refusal comes second.
        Assert.Equal("A Password Is Required To Protect Folders Or Files.", Answers.Messages(1))
        Assert.Empty(HiddenRows())
        Assert.False(IsReadOnly("Docs"))

        ' A file left unhidden keeps its attributes.
        Screen.FileListBoxLock.SelectedIndex = Screen.FileListBoxLock.Items.IndexOf("a.txt")
        Raise(Screen.FileListBoxLock, "OnDoubleClick")
        Answers.Add("Yes", "", "OK")
        Screen.ButtonLock.PerformClick()
        Assert.Equal("A Password Is Required To Protect Folders Or Files.", Answers.Messages.Last())
        Assert.True(IsReadOnly("Docs\a.txt"))
    End Sub

    <Fact>
    Public Sub PickingADriveChecksItsType()
        Dim Music As String = IO.Path.Combine(MakeDrive("D"), "Music")
        IO.Directory.CreateDirectory(Music)
        IO.File.WriteAllText(Music & ".txt", "data")
        Dim Removed As String = MakeDrive("E")
        Dim Screen = OpenHide()
        Assert.Equal({"c:", "d:", "e:"}, Screen.DriveListBoxLock.Items.Cast(Of String))
        ' The e: entry stays listed after its folder is removed, so picking it finds no drive
        ' there.
        IO.Directory.Delete(Removed)

        Screen.DriveListBoxLock.Drive = "d:"
        ' Setting Drive only selects the entry; the screen acts when the drop-down closes.
        Raise(Screen.DriveListBoxLock, "OnDropDownClosed")
        Assert.Empty(Answers.Messages)
        Assert.Equal("d:\", Screen.lblPathDesc.Text)
        ' Children of a root line are indented two spaces, one level below it.
        Assert.Contains("  Music", Screen.DirListBoxLock.Items.Cast(Of String))
        Assert.Equal({"Music.txt"}, Screen.FileListBoxLock.Items.Cast(Of String))

        Screen.DriveListBoxLock.Drive = "e:"
        Raise(Screen.DriveListBoxLock, "OnDropDownClosed")
        Assert.StartsWith("This Is An Unrecognizable Drive Type.", Answers.Messages.Single())
        ' After the error the screen goes back to drive c: and stays usable.
        Assert.Equal("c:", Screen.DriveListBoxLock.Drive)
        Assert.Equal("c:\", Screen.lblPathDesc.Text)
        Assert.True(Screen.Enabled)
    End Sub
End Class
