' Loads background images for four forms (MainForm, HideItem, Reveal and Preferances) from a
' user-chosen path kept in My.Settings, or from a default file name joined to the application
' folder, and adds or removes a value under the machine-wide Run registry key. All four Change
' functions use the shared ofdPreferances dialog on the Preferances form. InitScreen reapplies a
' stored choice without a dialog, and RestoreDefaults reloads all four defaults and clears the
' stored paths. Image load failures are caught and returned as False, while the registry functions
' also show the error in a message box. ReadAppPassword decrypts the stored password with DPAPI
' for the current user.
#Region " Imports "

Imports Microsoft.Win32

#End Region

''' <summary>
''' Applies and stores skin choices, manages the Windows Run entry and reads back the application
''' password. An empty skin setting always means the default file in the application folder.
''' </summary>
Module modPreferances

    ''' <summary>
    ''' Writes the full path of this program's .exe under the machine-wide Run key so Windows starts
    ''' it at logon, overwriting any existing value of the same name. Writing under
    ''' HKEY_LOCAL_MACHINE normally needs administrator rights, so a denied write lands in the
    ''' Catch.
    ''' </summary>
    Public Function AddToRun() As Boolean
        'This is needed to add QwikSecure to the Run Key in Windows

        Dim BaseReg As RegistryKey = Registry.LocalMachine
        Dim RegPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        Dim RegKey As String = "QwikSecure"
        ' Example: with the program in C:\Apps and assembly name App, the stored value is
        ' C:\Apps\App.exe.
        Dim RegVal As String = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"
        Dim SubKey As RegistryKey

        Try
            'Opening Key
            SubKey = BaseReg.OpenSubKey(RegPath, True)

            'Setting the value
            SubKey.SetValue(RegKey, RegVal)

            'Close the Subkey
            SubKey.Close()
            AddToRun = True

        Catch ex As Exception
            ' Only the registry functions tell the user about a failure; the skin functions just
            ' return False.
            MsgBox(ex.Message)
            AddToRun = False
        End Try
    End Function

    ''' <summary>
    ''' Removes the value written by AddToRun. DeleteValue with one argument throws when the value
    ''' does not exist, so calling this when the entry is already gone shows a message and returns
    ''' False.
    ''' </summary>
    Public Function DelFromRun() As Boolean
        'This is needed to remove QwikSecure from the Run Key in Windows

        Dim BaseReg As RegistryKey = Registry.LocalMachine
        Dim RegPath As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        Dim RegKey As String = "QwikSecure"
        Dim SubKey As RegistryKey

        Try
            'Opening Key
            SubKey = BaseReg.OpenSubKey(RegPath, True)

            'Deleting the value
            SubKey.DeleteValue(RegKey)

            'Close the Subkey
            SubKey.Close()
            DelFromRun = True

        Catch ex As Exception
            ' SubKey is still Nothing when OpenSubKey threw or found no key, hence the check
            ' before closing.
            If SubKey IsNot Nothing Then SubKey.Close()
            MsgBox(ex.Message)
            DelFromRun = False
        End Try

    End Function

    ''' <summary>
    ''' Lets the user pick a new MainForm background. OK loads the chosen file and stores its path,
    ''' while Cancel reloads the current choice, or the default when none is stored. Any other
    ''' dialog result skips both branches, and the function returns the Boolean default, False.
    ''' </summary>
    Public Function ChangeMainSkin() As Boolean
        ' Built before the dialog opens, but used only on Cancel when no path is stored.
        Dim MainSkinDefaultFile As String = My.Application.Info.DirectoryPath & "\" & My.Settings.MainSkinDefault

        With Preferances.ofdPreferances
            .InitialDirectory = Application.StartupPath
            ' Clearing FileName keeps the last selection from being prefilled, since all four
            ' Change functions share this dialog.
            .FileName = ""
        End With

        Dim Result As DialogResult = Preferances.ofdPreferances.ShowDialog
        If Result = DialogResult.OK Then
            'if the user selects OK, display the .JPG image he/she chooses
            Try
                MainForm.BackgroundImage = System.Drawing.Image.FromFile(Preferances.ofdPreferances.FileName)
                ' The path is saved only after the image has loaded, so an unreadable file leaves
                ' the previous setting in place and returns False.
                My.Settings.MainSkin = Preferances.ofdPreferances.FileName
                Return True
            Catch
                Return False
            End Try
        ElseIf Result = DialogResult.Cancel Then
            Try
                ' Example: with MainSkinDefault set to x.jpg and the program in C:\App, an empty
                ' MainSkin loads C:\App\x.jpg.
                If My.Settings.MainSkin = "" Then
                    MainForm.BackgroundImage = System.Drawing.Image.FromFile(MainSkinDefaultFile)
                Else
                    MainForm.BackgroundImage = System.Drawing.Image.FromFile(My.Settings.MainSkin)
                End If
                Return True
            Catch
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Same flow as ChangeMainSkin, applied to HideItem and the LockSkin setting.
    ''' </summary>
    Public Function ChangeLockSkin() As Boolean
        Dim LockSkinDefaultFile As String = My.Application.Info.DirectoryPath & "\" & My.Settings.LockSkinDefault

        With Preferances.ofdPreferances
            .InitialDirectory = Application.StartupPath
            .FileName = ""
        End With

        Dim Result As DialogResult = Preferances.ofdPreferances.ShowDialog
        If Result = DialogResult.OK Then
            'if the user selects OK, display the .JPG image he/she chooses
            Try
                HideItem.BackgroundImage = System.Drawing.Image.FromFile(Preferances.ofdPreferances.FileName)
                My.Settings.LockSkin = Preferances.ofdPreferances.FileName
                Return True
            Catch
                Return False
            End Try
        ElseIf Result = DialogResult.Cancel Then
            Try
                If My.Settings.LockSkin = "" Then
                    HideItem.BackgroundImage = System.Drawing.Image.FromFile(LockSkinDefaultFile)
                Else
                    HideItem.BackgroundImage = System.Drawing.Image.FromFile(My.Settings.LockSkin)
                End If
                Return True
            Catch
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Same flow as ChangeMainSkin, applied to Reveal and the UnlockSkin setting.
    ''' </summary>
    Public Function ChangeUnLockSkin() As Boolean
        Dim UnlockSkinDefaultFile As String = My.Application.Info.DirectoryPath & "\" & My.Settings.UnlockSkinDefault

        With Preferances.ofdPreferances
            .InitialDirectory = Application.StartupPath
            .FileName = ""
        End With

        Dim Result As DialogResult = Preferances.ofdPreferances.ShowDialog
        If Result = DialogResult.OK Then
            'if the user selects OK, display the .JPG image he/she chooses
            Try
                Reveal.BackgroundImage = System.Drawing.Image.FromFile(Preferances.ofdPreferances.FileName)
                My.Settings.UnlockSkin = Preferances.ofdPreferances.FileName
                Return True
            Catch
                Return False
            End Try
        ElseIf Result = DialogResult.Cancel Then
            Try
                If My.Settings.UnlockSkin = "" Then
                    Reveal.BackgroundImage = System.Drawing.Image.FromFile(UnlockSkinDefaultFile)
                Else
                    Reveal.BackgroundImage = System.Drawing.Image.FromFile(My.Settings.UnlockSkin)
                End If
                Return True
            Catch
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Same flow as ChangeMainSkin, applied to the Preferances form itself, which also owns the
    ''' shared dialog.
    ''' </summary>
    Public Function ChangePreferancesSkin() As Boolean
        Dim PreferancesSkinDefaultFile As String = My.Application.Info.DirectoryPath & "\" & My.Settings.PreferancesSkinDefault

        With Preferances.ofdPreferances
            .InitialDirectory = Application.StartupPath
            .FileName = ""
        End With

        Dim Result As DialogResult = Preferances.ofdPreferances.ShowDialog
        If Result = DialogResult.OK Then
            'if the user selects OK, display the .JPG image he/she chooses
            Try
                Preferances.BackgroundImage = System.Drawing.Image.FromFile(Preferances.ofdPreferances.FileName)
                My.Settings.PreferancesSkin = Preferances.ofdPreferances.FileName
                Return True
            Catch
                Return False
            End Try
        ElseIf Result = DialogResult.Cancel Then
            Try
                If My.Settings.PreferancesSkin = "" Then
                    Preferances.BackgroundImage = System.Drawing.Image.FromFile(PreferancesSkinDefaultFile)
                Else
                    Preferances.BackgroundImage = System.Drawing.Image.FromFile(My.Settings.PreferancesSkin)
                End If
                Return True
            Catch
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Loads all four default images, then clears the four stored paths so InitScreen and the
    ''' Cancel branches fall back to the defaults afterwards.
    ''' </summary>
    Public Function RestoreDefaults() As Boolean
        'Setting Files
        Dim MainSkinDefaultFile As String = My.Application.Info.DirectoryPath & "\" & My.Settings.MainSkinDefault
        Dim LockSkinDefaultFile As String = My.Application.Info.DirectoryPath & "\" & My.Settings.LockSkinDefault
        Dim UnlockSkinDefaultFile As String = My.Application.Info.DirectoryPath & "\" & My.Settings.UnlockSkinDefault
        Dim PreferancesSkinDefaultFile As String = My.Application.Info.DirectoryPath & "\" & My.Settings.PreferancesSkinDefault

        'Set Skins
        Try
            ' Loaded in this order. If one file fails, the forms before it already show their
            ' default, the stored paths stay untouched and False is returned.
            MainForm.BackgroundImage = System.Drawing.Image.FromFile(MainSkinDefaultFile)
            HideItem.BackgroundImage = System.Drawing.Image.FromFile(LockSkinDefaultFile)
            Reveal.BackgroundImage = System.Drawing.Image.FromFile(UnlockSkinDefaultFile)
            Preferances.BackgroundImage = System.Drawing.Image.FromFile(PreferancesSkinDefaultFile)

            'Settings Skin Locations to Null
            My.Settings.MainSkin = ""
            My.Settings.LockSkin = ""
            My.Settings.UnlockSkin = ""
            My.Settings.PreferancesSkin = ""

            Return True
        Catch e As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Applies the stored skin, or the default when none is stored, to one form without opening a
    ''' dialog. Screen selects Main, Lock, UnLock or Preferances, with Lock mapping to HideItem and
    ''' UnLock to Reveal. Any other string matches no case and returns False.
    ''' </summary>
    Public Function InitScreen(ByVal Screen As String) As Boolean
        Dim FileName As String
        Select Case Screen
            Case "Main"
                If My.Settings.MainSkin = "" Then
                    FileName = My.Application.Info.DirectoryPath & "\" & My.Settings.MainSkinDefault
                Else
                    FileName = My.Settings.MainSkin
                End If
                Try
                    MainForm.BackgroundImage = System.Drawing.Image.FromFile(FileName)
                    Return True
                Catch e As Exception
                    Return False
                End Try
            Case "Lock"
                If My.Settings.LockSkin = "" Then
                    FileName = My.Application.Info.DirectoryPath & "\" & My.Settings.LockSkinDefault
                Else
                    FileName = My.Settings.LockSkin
                End If
                Try
                    HideItem.BackgroundImage = System.Drawing.Image.FromFile(FileName)
                    Return True
                Catch e As Exception
                    Return False
                End Try
            Case "UnLock"
                If My.Settings.UnlockSkin = "" Then
                    FileName = My.Application.Info.DirectoryPath & "\" & My.Settings.UnlockSkinDefault
                Else
                    FileName = My.Settings.UnlockSkin
                End If
                Try
                    Reveal.BackgroundImage = System.Drawing.Image.FromFile(FileName)
                    Return True
                Catch e As Exception
                    Return False
                End Try
            Case "Preferances"
                If My.Settings.PreferancesSkin = "" Then
                    FileName = My.Application.Info.DirectoryPath & "\" & My.Settings.PreferancesSkinDefault
                Else
                    FileName = My.Settings.PreferancesSkin
                End If
                Try
                    Preferances.BackgroundImage = System.Drawing.Image.FromFile(FileName)
                    Return True
                Catch e As Exception
                    Return False
                End Try
        End Select
    End Function

    ''' <summary>
    ''' The application password, which Preferances stores encrypted for the current user. A
    ''' password stored before that, in plain text, is read as it stands.
    ''' </summary>
    Public Function ReadAppPassword() As String
        ' An empty setting means no password is set, so nothing is decoded.
        If My.Settings.AppPassword = "" Then Return ""
        Try
            ' The stored form is Base64 of DPAPI-protected UTF-8 bytes, and only the Windows user
            ' who protected it can decrypt it.
            Return System.Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(My.Settings.AppPassword), Nothing, DataProtectionScope.CurrentUser))
        Catch
            ' Invalid Base64, or data that does not decrypt for this user, lands here, so a
            ' plain-text password comes back as stored. A value protected by another user would
            ' also come back in its stored, encrypted form.
            Return My.Settings.AppPassword
        End Try
    End Function

End Module
