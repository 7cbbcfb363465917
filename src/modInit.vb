''' <summary>
''' Prepares the main form at startup, first pointing the database connection at a Jet file beside
''' the executable. It then checks the license and shows the trial state, calling UnLockAll when no
''' trial days remain. After Synchronize, it stores the hidden-item count and uses it to show or
''' hide ShowUnlocked. Finally it applies the start-up and minimize settings to the window and the
''' exit button. The connection string is set before any table adapter call in the routine.
''' </summary>
Module modInit

    Public Sub InitApp()
        My.Settings.QSConnectionString = "Provider=Microsoft.jet.oledb.4.0;Data Source= " & My.Application.Info.DirectoryPath & "\QS.dll"

        If ValidateLicense() = False Then
            MainForm.LinkLabelRegister.Visible = True
            MainForm.lblTimeRemaining.Visible = True
            ' Case 1 is handled separately only so that the message says "Day" instead of "Days".
            Select Case My.Settings.TimeLeftOnTrial
                Case 0
                    MainForm.lblTimeRemaining.Text = "Your Trial Period Has Expired." & vbCrLf & "Click The Register Link To Register QwikSecure."
                    UnLockAll()
                Case 1
                    MainForm.lblTimeRemaining.Text = "You Have " & My.Settings.TimeLeftOnTrial & " Day Left In Your Trial Period."
                Case Else
                    MainForm.lblTimeRemaining.Text = "You Have " & My.Settings.TimeLeftOnTrial & " Days Left In Your Trial Period."
            End Select
        Else
            MainForm.LinkLabelRegister.Visible = False
        End If

        Synchronize()

        My.Settings.LockedObjects = MainForm.HiddenTableAdapter.CountHidden

        If MainForm.HiddenTableAdapter.CountHidden = 0 Then
            MainForm.ShowUnlocked.Visible = False
        Else
            MainForm.ShowUnlocked.Visible = True
        End If

        ' An auto-started run goes straight to the tray icon, minimized and left out of the
        ' taskbar.
        If My.Settings.AutoStart = True Then
            MainForm.QSNotifyIcon.Visible = True
            MainForm.WindowState = Windows.Forms.FormWindowState.Minimized
            MainForm.ShowInTaskbar = False
        End If
        If My.Settings.RunMinimized = True Then
            MainForm.ExitButton.Text = "Close"
        Else
            MainForm.ExitButton.Text = "Exit"
        End If
    End Sub

End Module
