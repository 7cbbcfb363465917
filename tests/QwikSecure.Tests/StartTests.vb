''' <summary>
''' Checks what a start does with the saved settings and registry: the version and trial text, the
''' tray start, rebuilding the Hidden table from the lock keys, and the daily trial count.
''' UsedBefore fakes an earlier run by setting FirstUse, MachineCode, LastUsed and days left before
''' ValidateLicense or Start runs. Once the trial is over, a start reveals every item, removes its
''' key, turns AutoStart and the Run entry off, and clears the skin.
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub FirstStartShowsVersionTrialAndSkinWithNothingHidden()
        Dim Main = Start()
        Assert.Equal("Version 1.00", Main.Version.Text)
        ' Default settings on a first start give the full 30 days.
        Assert.Equal("You Have 30 Days Left In Your Trial Period.", Main.lblTimeRemaining.Text)
        Assert.True(Main.LinkLabelRegister.Visible)
        Assert.NotNull(Main.BackgroundImage)
        Assert.False(Main.ShowUnlocked.Visible)
        Assert.Empty(HiddenRows())
        Assert.False(Settings.FirstUse)
        Assert.Equal(Today, Settings.LastUsed)
    End Sub

    ''' <summary>
    ''' InitApp runs here before the main form's window is made: under Mono, its ShowInTaskbar
    ''' on a form already shown minimised waits for a window that is never mapped.
    ''' </summary>
    <Fact>
    Public Sub AutoStartStartsMinimisedToTheTray()
        Settings.AutoStart = True
        Settings.RunMinimized = True
        Dim Main = Forms.MainForm
        Global.QwikSecure.modInit.InitApp()
        Assert.False(Main.ShowInTaskbar)
        Assert.Equal(FormWindowState.Minimized, Main.WindowState)
        Assert.True(Main.QSNotifyIcon.Visible)
        Assert.Equal("Close", Main.ExitButton.Text)
    End Sub

    <Fact>
    Public Sub StartRebuildsTheHiddenTableFromTheRegistry()
        ' OrigAtt 16 and 32 are the .NET Directory and Archive attribute values.
        WriteLockKey(4, "C:\One", "{Folder Only}", "x", 16)
        WriteLockKey(9, "C:\Two", "b.txt", "y", 32)
        Dim Main = Start()
        ' Rows keep the QSIDs from the key names, 4 and 9, not renumbered from 1.
        Assert.Equal({"4 C:\One {Folder Only}", "9 C:\Two b.txt"}, HiddenRows())
        Assert.True(Main.ShowUnlocked.Visible)
        Assert.Equal(2, Settings.LockedObjects)
    End Sub

    Private Shared Sub UsedBefore(ByVal LastUsed As Date, ByVal DaysLeft As Short)
        Settings.FirstUse = False
        ' MachineCode comes from the same serial-number function the program uses, so these
        ' settings read as saved on this machine.
        Settings.MachineCode = CStr(Global.QwikSecure.ModValidate.GetDriveSerialNumber())
        Settings.LastUsed = LastUsed
        Settings.TimeLeftOnTrial = DaysLeft
    End Sub

    <Fact>
    Public Sub EachNewDayCountsDownTheTrial()
        ' Last used three days ago with 30 left gives 30 - 3 = 27, and LastUsed moves to today, so
        ' a second call on the same day takes nothing more off.
        UsedBefore(Today.AddDays(-3), 30)
        Assert.False(Global.QwikSecure.ModValidate.ValidateLicense())
        Assert.Equal(27S, Settings.TimeLeftOnTrial)
        Assert.Equal(Today, Settings.LastUsed)
        Assert.False(Global.QwikSecure.ModValidate.ValidateLicense())
        Assert.Equal(27S, Settings.TimeLeftOnTrial)

        ' Forty days against 30 left would go below zero, and the count stops at 0.
        UsedBefore(Today.AddDays(-40), 30)
        Global.QwikSecure.ModValidate.ValidateLicense()
        Assert.Equal(0S, Settings.TimeLeftOnTrial)
    End Sub

    <Fact>
    Public Sub AClockSetBackEndsTheTrial()
        ' A LastUsed two days ahead of today ends the trial at once, although 20 days were left.
        UsedBefore(Today.AddDays(2), 20)
        Assert.False(Global.QwikSecure.ModValidate.ValidateLicense())
        Assert.Equal(0S, Settings.TimeLeftOnTrial)
    End Sub

    <Fact>
    Public Sub ExpiredTrialRevealsEverythingAndTurnsAutoStartOff()
        Dim Folder As String = MakeItem("Kept")
        ' Read-only as a hidden folder is, so the expired start has to clear it.
        IO.File.SetAttributes(IO.Path.Combine(Drive, "Kept"), IO.FileAttributes.ReadOnly Or IO.FileAttributes.Directory)
        WriteLockKey(1, Folder, "{Folder Only}", "x", 16)
        Start().Close()
        Forms.MainForm = Nothing
        UsedBefore(Today, 0)
        Settings.AutoStart = True
        Registry.LocalMachine.OpenSubKey(RunKey, True).SetValue("QwikSecure", "QwikSecure.exe")
        ' A non-default skin name, so the check below shows the expired start clearing it.
        Settings.MainSkin = "elsewhere.bmp"

        Dim Main = Start()
        Assert.StartsWith("Your Trial Period Has Expired.", Main.lblTimeRemaining.Text)
        Assert.False(IsReadOnly("Kept"))
        Assert.Empty(LockKeys())
        Assert.False(Settings.AutoStart)
        Assert.Null(Registry.LocalMachine.OpenSubKey(RunKey).GetValue("QwikSecure"))
        Assert.Equal("", Settings.MainSkin)
        Assert.False(Main.ShowUnlocked.Visible)

        ' Hiding is refused as well, and the Lock click shows only the expired message.
        Main.ShowLocked.PerformClick()
        Forms.HideItem.ButtonLock.PerformClick()
        Assert.StartsWith("Your Trial Period Has Expired.", Answers.Messages.Single())
    End Sub
End Class
