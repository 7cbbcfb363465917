''' <summary>
''' Hides folders under C: through the Hide screen, then reveals them on the Reveal screen, checking
''' the grid, the Hidden table, the lock keys and the read-only attribute after each step.
''' HideFolder and RevealRow queue the answers the Lock and Unlock clicks ask for before clicking. A
''' wrong password changes nothing, while a right one clears the read-only flag and removes the
''' item's row and key. The restart test checks that QSIDs are not reused.
''' </summary>
Public Class RevealTests
    Inherits ProgramTest

    ''' <summary>Hides a folder under C: through the Hide screen, as a user does.</summary>
    Private Sub HideFolder(ByVal Name As String, ByVal Password As String)
        MakeItem(Name)
        Forms.MainForm.ShowLocked.PerformClick()
        Dim Screen = Forms.HideItem
        ' Entries in the Hide screen's list carry two leading spaces, so the index is looked up
        ' with them.
        Screen.DirListBoxLock.SelectedIndex = Screen.DirListBoxLock.Items.IndexOf("  " & Name)
        Raise(Screen.DirListBoxLock, "OnDoubleClick")
        ' Three answers queued for the prompts the Lock click raises: confirm, password, then the
        ' closing message.
        Answers.Add("Yes", Password, "OK")
        Screen.ButtonLock.PerformClick()
        Screen.ButtonBack.PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Function OpenReveal() As Global.QwikSecure.Reveal
        Forms.MainForm.ShowUnlocked.PerformClick()
        Application.DoEvents()
        Return Forms.Reveal
    End Function

    Private Shared Function Listed(ByVal Screen As Global.QwikSecure.Reveal) As String()
        Return Screen.DataGridViewShow.Rows.Cast(Of DataGridViewRow).Select(Function(Row) CStr(Row.Cells(0).Value)).ToArray()
    End Function

    Private Sub RevealRow(ByVal Screen As Global.QwikSecure.Reveal, ByVal Index As Integer, ByVal Password As String)
        Screen.DataGridViewShow.CurrentCell = Screen.DataGridViewShow.Rows(Index).Cells(0)
        Screen.DataGridViewShow.Rows(Index).Selected = True
        Answers.Add("Yes", Password, "OK")
        Screen.ButtonUnlock.PerformClick()
    End Sub

    <Fact>
    Public Sub RevealRestoresAnItemAndReturnsToMainWhenNoneAreLeft()
        Start()
        HideFolder("One", "pw1")
        HideFolder("Two", "pw2")
        Dim Screen = OpenReveal()
        Assert.Equal({"C:\One", "C:\Two"}, Listed(Screen))

        ' Cleared so the next check sees only the message shown for Unlock with no row chosen.
        Answers.Messages.Clear()
        Screen.ButtonUnlock.PerformClick()
        Assert.Equal({"You Must Choose A Folder Or File To Unlock."}, Answers.Messages)

        RevealRow(Screen, 0, "wrong")
        Assert.Equal("A Password Is Required To Unlock Folders Or Files.", Answers.Messages.Last())
        Assert.Equal(2, HiddenRows().Length)
        Assert.True(IsReadOnly("One"))

        RevealRow(Screen, 0, "pw1")
        Assert.Equal("The Folder C:\One Has Been Revealed.", Answers.Messages.Last())
        Assert.False(IsReadOnly("One"))
        ' The remaining row keeps QSID 2, so ids are not renumbered when an earlier item is
        ' revealed.
        Assert.Equal({"2 C:\Two {Folder Only}"}, HiddenRows())
        Assert.Equal({"2"}, LockKeys())
        Assert.Equal({"C:\Two"}, Listed(Screen))

        RevealRow(Screen, 0, "pw2")
        Assert.Empty(HiddenRows())
        ' Revealing the last item returns to the main form and hides its Reveal button.
        Assert.True(Forms.MainForm.Visible)
        Assert.False(Forms.MainForm.ShowUnlocked.Visible)
    End Sub

    <Fact>
    Public Sub EachHiddenItemKeepsItsOwnKeyThroughARestart()
        Start()
        HideFolder("A", "pa")
        HideFolder("B", "pb")
        RevealRow(OpenReveal(), 0, "pa")
        Forms.Reveal.ButtonBack.PerformClick()
        HideFolder("C", "pc")
        Forms.MainForm.Close()
        ' Clearing MainForm makes the next Start build a new main form, as a fresh run would.
        Forms.MainForm = Nothing

        Start()
        ' A was freed as 1, yet C got 3, so new items keep counting upward.
        Assert.Equal({"2 C:\B {Folder Only}", "3 C:\C {Folder Only}"}, HiddenRows())
        Dim Screen = OpenReveal()
        ' Row 1 (C) goes first, so B is still at index 0 afterwards.
        RevealRow(Screen, 1, "pc")
        RevealRow(Screen, 0, "pb")
        Assert.False(IsReadOnly("B"))
        Assert.False(IsReadOnly("C"))
        Assert.Empty(LockKeys())
    End Sub
End Class
