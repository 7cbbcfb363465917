''' <summary>
''' Drives registration, help, about, exit and the tray through the main form as a user would,
''' reading results from form controls, settings and the explorer log. The Register screen's one
''' button changes role with the licence boxes: Clear with one box filled, Back once cleared, and
''' Register with all five filled. A refused key leaves the saved licence key empty and the button
''' back at Back. Exit and the tray menu close the form only after the matching answers are queued
''' in Answers.
''' </summary>
Public Class RegisterTests
    Inherits ProgramTest

    <Fact>
    Public Sub LicenceBoxesDriveTheButtonAndEveryKeyIsRefused()
        ClickLink(Start().LinkLabelRegister)
        Dim Screen = Forms.Register
        Assert.False(Forms.MainForm.Visible)
        Screen.TextBoxLic1.Text = "ABCDE"
        Assert.Equal("Clear", Screen.ButtonBack.Text)
        Screen.ButtonBack.PerformClick()
        Assert.Equal("Back", Screen.ButtonBack.Text)
        Assert.Equal("", Screen.TextBoxLic1.Text)

        For Each Box In {Screen.TextBoxLic1, Screen.TextBoxLic2, Screen.TextBoxLic3, Screen.TextBoxLic4, Screen.TextBoxLic5}
            Box.Text = "ABCDE"
        Next
        Assert.Equal("Register", Screen.ButtonBack.Text)
        Screen.txtRegCode.Text = "12345"
        Screen.ButtonBack.PerformClick()
        Assert.Equal("QwikSecure License Code Is Invalid.", Screen.lblResult.Text)
        Assert.Equal("", Settings.LicenseKey)
        Assert.Equal("Back", Screen.ButtonBack.Text)

        ClickLink(Screen.LinkLabelPurchase)
        Assert.Equal(Settings.PurchaseLink, Opened())
        Screen.ButtonBack.PerformClick()
        Assert.True(Forms.MainForm.Visible)
        Assert.True(Forms.MainForm.LinkLabelRegister.Visible)
    End Sub

    <Fact>
    Public Sub HelpLinkOpensTheHelpPage()
        ClickLink(Start().LinkLabelHelp)
        Assert.Equal(Settings.HelpLink, Opened())
    End Sub

    <Fact>
    Public Sub AboutOpensFromMainAndReturns()
        ClickLink(Start().lblAbout)
        Dim Box = Forms.AboutBox
        Assert.True(Box.Visible)
        Assert.False(Forms.MainForm.Visible)
        Assert.Equal("Version 1.00", Box.LabelVersion.Text)
        Box.OKButton.PerformClick()
        Application.DoEvents()
        Assert.True(Forms.MainForm.Visible)
        Assert.True(Box.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExitAsksTheAppPassword()
        Settings.AppPassword = "pw"
        Dim Main = Start()
        Answers.Add("wrong")
        Main.ExitButton.PerformClick()
        ' A wrong answer leaves the form open, and only the answer matching AppPassword disposes
        ' it.
        Assert.False(Main.IsDisposed)
        Answers.Add("pw")
        Main.ExitButton.PerformClick()
        Application.DoEvents()
        Assert.True(Main.IsDisposed)
    End Sub

    ''' <summary>
    ''' Under Xvfb no window manager iconifies the form, so WindowState stays Normal and the tray
    ''' menu's Open, which acts on a minimised form only, is not tried here.
    ''' </summary>
    <Fact>
    Public Sub CloseSendsToTheTrayAndTheTrayMenuExits()
        Settings.RunMinimized = True
        Dim Main = Start()
        Assert.Equal("Close", Main.ExitButton.Text)
        ' With RunMinimized set, this button reads Close and sends the form to the tray instead of
        ' disposing it.
        Main.ExitButton.PerformClick()
        Assert.True(Main.QSNotifyIcon.Visible)
        Assert.False(Main.ShowInTaskbar)
        Assert.False(Main.IsDisposed)
        Main.MenuItemExitQS.PerformClick()
        Application.DoEvents()
        Assert.True(Main.IsDisposed)
    End Sub
End Class
