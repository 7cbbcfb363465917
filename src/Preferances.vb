''' <summary>
''' Lets the user edit the program's stored settings and change or restore screen pictures. Load
''' copies My.Settings into the controls, and each control's handler writes its change straight back
''' into My.Settings; some handlers also update MainForm's tray icon and Exit button at once. The
''' password is only stored, and My.Settings only saved, when Back is clicked, which then shows
''' MainForm and closes this form.
''' </summary>
Public Class Preferances

    ''' <summary>
    ''' Assigning Checked raises CheckedChanged when the value differs from the control's current
    ''' state, so the handlers below can also run during load and write the same values back.
    ''' </summary>
    Private Sub Preferances_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckBoxAutoStart.Checked = My.Settings.AutoStart

        CheckBoxMinimize.Checked = My.Settings.RunMinimized

        ' A stored password preselects the password option, but the box starts empty; if it is
        ' left empty, Back keeps the stored value.
        If Not My.Settings.AppPassword = "" Then

            RadioAppPswd.Checked = True

            lblPswd.Text = "Enter New Password. (8 Characters Maximum)"

        End If

        ' The checkbox is inverted: checked means tool tips are off.
        If My.Settings.ToolTips = True Then

            CheckBoxNoTips.Checked = False

        Else

            CheckBoxNoTips.Checked = True

        End If

        ' A False result from InitScreen only shows a message, and loading continues.
        If Not InitScreen("Preferances") Then

            MsgBox("There Has Been An Error While Loading The Settings Form." & vbCrLf & vbCrLf & "Please Contact Us At www.softwarevendor.example.", MsgBoxStyle.Critical, "Screen Setup Error:")

        End If

        ToolTipPref.Active = My.Settings.ToolTips

    End Sub

    Private Sub CheckBoxAutoStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAutoStart.CheckedChanged

        ' Turning auto start on also checks run minimized, whose own handler then shows MainForm's
        ' tray icon. Turning it off leaves run minimized as it is.
        If CheckBoxAutoStart.Checked Then

            My.Settings.AutoStart = True
            CheckBoxMinimize.Checked = True

            AddToRun()

        Else

            My.Settings.AutoStart = False

            DelFromRun()

        End If

    End Sub

    Private Sub CheckBoxMinimize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxMinimize.CheckedChanged

        ' The change shows on MainForm at once: minimized mode shows the tray icon and relabels
        ' its button Close, otherwise it hides the icon and shows Exit.
        If CheckBoxMinimize.Checked Then

            My.Settings.RunMinimized = True

            MainForm.QSNotifyIcon.Visible = True

            MainForm.ExitButton.Text = "Close"

        Else

            My.Settings.RunMinimized = False

            MainForm.QSNotifyIcon.Visible = False

            MainForm.ExitButton.Text = "Exit"

        End If

    End Sub

    Private Sub RadioAppPswd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioAppPswd.CheckedChanged

        If RadioAppPswd.Checked = True Then

            lblPswd.Visible = True
            txtPswd.Visible = True

        Else

            ' Clearing the box on deselect means no leftover text remains for Back to store.
            lblPswd.Visible = False
            txtPswd.Visible = False

            txtPswd.Text = ""
        End If

    End Sub

    Private Sub CheckBoxNoTips_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxNoTips.CheckedChanged

        If CheckBoxNoTips.Checked = True Then

            My.Settings.ToolTips = False

            ToolTipPref.Active = False

        Else

            My.Settings.ToolTips = True

            ToolTipPref.Active = True

        End If

    End Sub

    ''' <summary>
    ''' Each picture button follows the same pattern: its helper's Boolean result picks a success or
    ''' a failure message, and nothing else changes here.
    ''' </summary>
    Private Sub ChangeSkinMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSkinMain.Click

        If ChangeMainSkin() Then

            MsgBox("Main Screen Picture Has Been Changed.", MsgBoxStyle.Information, "Screen Changed:")

        Else

            MsgBox("Main Screen Picture Has Not Been Changed.", MsgBoxStyle.Critical, "Operation Failed.")
        End If

    End Sub

    Private Sub ChangeSkinLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSkinLock.Click

        If ChangeLockSkin() Then

            MsgBox("Hide Screen Picture Has Been Changed.", MsgBoxStyle.Information, "Screen Changed:")

        Else

            MsgBox("Hide Screen Picture Has Not Been Changed.", MsgBoxStyle.Critical, "Operation Failed.")

        End If

    End Sub

    Private Sub ChangeSkinUnLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSkinUnLock.Click

        If ChangeUnLockSkin() Then

            MsgBox("Reveal Screen Picture Has Been Changed.", MsgBoxStyle.Information, "Screen Changed:")

        Else

            MsgBox("Reveal Screen Picture Has Not Been Changed.", MsgBoxStyle.Critical, "Operation Failed.")

        End If

    End Sub

    Private Sub ChangeSkinPreferances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSkinPreferances.Click

        If ChangePreferancesSkin() Then

            MsgBox("Preferances Screen Picture Has Been Changed.", MsgBoxStyle.Information, "Screen Changed:")

        Else

            MsgBox("Preferances Screen Picture Has Not Been Changed.", MsgBoxStyle.Critical, "Operation Failed.")

        End If

    End Sub

    Private Sub ChangeSkinDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSkinDefault.Click

        If RestoreDefaults() Then

            MsgBox("Screen Picture Defaults Have Been Restored.", MsgBoxStyle.Information, "Screen Changed:")

        Else

            MsgBox("Screen Picture Defaults Have Noe Been Restored.", MsgBoxStyle.Critical, "Operation Failed.")

        End If

    End Sub

    ''' <summary>
    ''' My.Settings is saved only here. With the option off the stored password is cleared. With it
    ''' on and the box empty, the old value stays.
    ''' </summary>
    Private Sub ButtonBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack.Click

        If RadioAppPswd.Checked = False Then

            My.Settings.AppPassword = ""

        ElseIf Not txtPswd.Text = "" Then

            ' Stored encrypted for the current user, so the settings file does not show it.
            My.Settings.AppPassword = Convert.ToBase64String(ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(txtPswd.Text), Nothing, DataProtectionScope.CurrentUser))

        End If

        My.Settings.Save()

        ' MainForm's tool tips are synced only here, because the checkbox handler switches only
        ' this form's ToolTipPref.
        MainForm.ToolTipMain.Active = My.Settings.ToolTips

        ' MainForm is shown before this form closes, so the program returns to the main screen.
        MainForm.Show()

        Me.Close()

    End Sub

End Class
