Option Explicit On
Option Strict On

Imports System.IO


Public Class MainForm

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Set the title of the application bar based on the assembly title.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Format the version information based on the value in the assembly.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        ' Fill in the Copyright information.
        Copyright.Text = My.Application.Info.Copyright

        ' Initialize everthing in QwikSecure.
        modInit.InitApp()

        ' Load in preferances.
        If modPreferances.InitScreen("Main") = False Then lblTimeRemaining.Text = "There Has Been An Error While Loading QwikSecure." & vbCrLf & vbCrLf & "Please Contact Us At www.vendor.example."

        ' Establish the toolTips based on the database values.
        ToolTipMain.Active = My.Settings.ToolTips
    End Sub

    Private Sub ExitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButton.Click

        ' Check to see if we need to minimize or exit the application.
        If My.Settings.RunMinimized = True Then
            ' Minimize the application to the task bar.
            QSNotifyIcon.Visible = True
            Me.WindowState = FormWindowState.Minimized
            Me.ShowInTaskbar = False
        Else
            ' Check to see if we have a password and check it.
            If My.Settings.AppPassword <> "" Then
                If InputBox("Please Enter Your Password.", "QwikAlarm Password:") <> ReadAppPassword() Then Exit Sub
            End If

            ' Close the application.
            Me.Close()
        End If

    End Sub

    Private Sub ShowLocked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowLocked.Click

        ' If we have a password then ask for it and check it.
        If My.Settings.AppPassword <> "" Then
            If InputBox("Please Enter Your Password.", "QwikAlarm Password:") <> ReadAppPassword() Then Exit Sub
        End If

        ' Show the hide form. And hide this from.
        HideItem.Show() : Me.Hide()

    End Sub

    Private Sub ShowUnlocked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowUnlocked.Click

        ' If we have a password then ask for it and check it.
        If My.Settings.AppPassword <> "" Then
            If InputBox("Please Enter Your Password.", "QwikAlarm Password:") <> ReadAppPassword() Then Exit Sub
        End If

        ' Show the unhide form. And hide this from.
        Reveal.Show() : Me.Hide()

    End Sub

    Private Sub Settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Settings.Click

        ' If we have a password then ask for it and check it.
        If My.Settings.AppPassword <> "" Then
            If InputBox("Please Enter Your Password.", "QwikAlarm Password:") <> ReadAppPassword() Then Exit Sub
        End If

        ' Show the Preferances form.
        Preferances.Show() : Me.Hide()

    End Sub

    Private Sub lblAbout_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblAbout.LinkClicked

        ' Show the About Box.
        Me.Hide() : AboutBox.Show()

    End Sub

    Private Sub LinkLabelHelp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelHelp.LinkClicked

        ' Open the help web page.
        Shell("explorer " & My.Settings.HelpLink)

    End Sub

    Private Sub LinkLabelRegister_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelRegister.LinkClicked

        ' Show the Register form.
        Me.Hide() : Register.Show()

    End Sub

    Private Sub QSNotifyIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSNotifyIcon.MouseDoubleClick

        If (Me.WindowState = FormWindowState.Minimized) Then
            Me.WindowState = FormWindowState.Normal
            QSNotifyIcon.Visible = False
            Me.ShowInTaskbar = True
        End If

    End Sub

    Private Sub MenuItemOpenQS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemOpenQS.Click

        If (Me.WindowState = FormWindowState.Minimized) Then
            Me.WindowState = FormWindowState.Normal
            QSNotifyIcon.Visible = False
            Me.ShowInTaskbar = True
        End If

    End Sub

    Private Sub MenuItemExitQS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExitQS.Click
        If My.Settings.AppPassword <> "" Then
            If InputBox("Please Enter Your Password.", "QwikAlarm Password:") <> ReadAppPassword() Then Exit Sub
        End If
        Me.Close()
    End Sub

End Class
