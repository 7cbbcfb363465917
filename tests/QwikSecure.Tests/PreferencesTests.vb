''' <summary>
''' Opens Preferences from the main screen's Settings button, changes its controls directly and
''' checks the effects: the QwikSecure value under RunKey, the saved settings, the main form's
''' state, and the skin messages answered through Answers.
''' </summary>
Public Class PreferencesTests
    Inherits ProgramTest

    Private Shared Function OpenPreferences() As Global.QwikSecure.Preferances
        Start().Settings.PerformClick()
        Application.DoEvents()
        Return Forms.Preferances
    End Function

    <Fact>
    Public Sub PreferencesSetRunKeyTrayPasswordAndTooltips()
        Dim Screen = OpenPreferences()
        Screen.CheckBoxAutoStart.Checked = True
        ' Checking auto start also turns on minimize and renames the main screen's exit button to
        ' Close.
        Assert.EndsWith(".exe", CStr(Registry.LocalMachine.OpenSubKey(RunKey).GetValue("QwikSecure")))
        Assert.True(Screen.CheckBoxMinimize.Checked)
        Assert.Equal("Close", Forms.MainForm.ExitButton.Text)
        Screen.CheckBoxAutoStart.Checked = False
        Assert.Null(Registry.LocalMachine.OpenSubKey(RunKey).GetValue("QwikSecure"))

        Screen.RadioAppPswd.Checked = True
        Screen.txtPswd.Text = "secret"
        Screen.CheckBoxNoTips.Checked = True
        ' The password and tooltip choices are saved when leaving through ButtonBack, and the
        ' password is not stored as typed.
        Screen.ButtonBack.PerformClick()
        Application.DoEvents()
        Assert.NotEqual("", Settings.AppPassword)
        Assert.DoesNotContain("secret", Settings.AppPassword)
        Assert.False(Settings.ToolTips)
        Assert.False(Forms.MainForm.ToolTipMain.Active)
        Assert.True(Forms.MainForm.Visible)

        ' A wrong password leaves the main screen showing.
        Answers.Add("wrong")
        Forms.MainForm.ShowLocked.PerformClick()
        Assert.True(Forms.MainForm.Visible)
        Answers.Add("secret")
        ' The right password opens Preferences, which hides the main screen.
        Forms.MainForm.Settings.PerformClick()
        Application.DoEvents()
        Assert.False(Forms.MainForm.Visible)
        Assert.True(Forms.Preferances.RadioAppPswd.Checked)
        ' Switching back to separate passwords clears the application password on leaving.
        Forms.Preferances.RadioSeperatePswd.Checked = True
        Forms.Preferances.ButtonBack.PerformClick()
        Assert.Equal("", Settings.AppPassword)
    End Sub

    <Fact>
    Public Sub SkinsChangeCancelAndRestore()
        Dim Screen = OpenPreferences()
        Dim Picture As String = IO.Path.Combine(IO.Path.GetTempPath(), "qs-skin.bmp")
        IO.File.Copy("Planet.bmp", Picture, True)

        ' The path is typed into the file dialog's box and accepted, and OK then closes the
        ' message.
        Answers.Add(Picture, "OK")
        Screen.ChangeSkinMain.PerformClick()
        Assert.Equal("Main Screen Picture Has Been Changed.", Answers.Messages.Last())
        Assert.Equal(Picture, Settings.MainSkin)

        ' Cancelling the file dialog still reports a change and leaves the lock skin empty.
        Answers.Add("Cancel", "OK")
        Screen.ChangeSkinLock.PerformClick()
        Assert.Equal("Hide Screen Picture Has Been Changed.", Answers.Messages.Last())
        Assert.Equal("", Settings.LockSkin)

        ' With a skin file that does not exist, cancelling reports no change.
        Settings.UnlockSkin = "/nowhere/gone.bmp"
        Answers.Add("Cancel", "OK")
        Screen.ChangeSkinUnLock.PerformClick()
        Assert.Equal("Reveal Screen Picture Has Not Been Changed.", Answers.Messages.Last())

        Answers.Add("OK")
        Screen.ChangeSkinDefault.PerformClick()
        Assert.Equal("Screen Picture Defaults Have Been Restored.", Answers.Messages.Last())
        Assert.Equal("", Settings.MainSkin)
        Assert.Equal("", Settings.UnlockSkin)
    End Sub
End Class
