Module ModValidate

    Public Function ValidateLicense() As Boolean
        'Force New Fingerprint?
        Dim rndCode As String
        rndCode = CStr(GetDriveSerialNumber())

        'Machine Code Change?
        If My.Settings.MachineCode <> rndCode Then
            My.Settings.FirstUse = True
            My.Settings.MachineCode = ""
            My.Settings.LicenseKey = ""
        End If

        'Check First Use:
        If My.Settings.FirstUse = True Then

            'Force New Fingerprint Code:
            My.Settings.FirstUse = False

            'First time running program.  Initalize values:
            My.Settings.LastUsed = Today
            My.Settings.TimeLeftOnTrial = 30
            My.Settings.MachineCode = CStr(GetDriveSerialNumber())

            Return False
        End If

        'Check Rollback Contitions:
        If My.Settings.LastUsed > Today Then
            'Lock On Bad Clock:
            My.Settings.TimeLeftOnTrial = 0
        End If

        'Check Time Left on Trial:
        If My.Settings.LicenseKey = "" Then

            If My.Settings.TimeLeftOnTrial = 0 Then

                Return False

            End If

            'Check If Last Access is Today:
            If My.Settings.LastUsed = Today Then
                'Already Used Today:

                Return False

            End If

            'Adjust Time Left if Last Access was Greater Than One Day:
            Dim lngDateDiff As Integer
            lngDateDiff = CInt(DateDiff(DateInterval.Day, My.Settings.LastUsed, Today))

            My.Settings.TimeLeftOnTrial = CShort(My.Settings.TimeLeftOnTrial - lngDateDiff)

            'Adjust Counter if Below Zero:
            If My.Settings.TimeLeftOnTrial < 0 Then My.Settings.TimeLeftOnTrial = 0

            'Last Used is Today:
            My.Settings.LastUsed = Today
            Return False
        End If

        'Else Was Eligible To Use Software:
        Return True

    End Function

    'Get Drive Serial Number:
    Public Function GetDriveSerialNumber() As Integer
        'Declare The Variables:
        Dim VolName As String
        Dim VolSerial As Integer
        Dim ret As Integer
        Dim MaxFileName As Integer
        Dim FileSysFlags As Integer
        Dim FileSysName As String
        VolName = ""
        FileSysName = ""
        Dim STD As String
        STD = "C:\"

        'Collect Drive's Serial Number:

        ret = GetVolumeInformation(STD, VolName, 255, VolSerial, MaxFileName, FileSysFlags, FileSysName, 255)
        Return CInt(Left(CStr(VolSerial), 7))
    End Function

    Private Declare Function GetVolumeInformation _
       Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, _
       ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, _
       ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer

    Public Function UnLockAll()

        Dim strNewFolder As String = ""
        Dim strNewFile As String = ""
        Dim intNewOrigAtt As Integer = 0
        Dim rc As Integer

        'Is RunMinimized on?
        If My.Settings.RunMinimized = True Then
            My.Settings.RunMinimized = False
            MainForm.QSNotifyIcon.Visible = False
        End If

        'Is AutoStart on?
        If My.Settings.AutoStart = True Then
            My.Settings.AutoStart = False
            DelFromRun()
        End If

        'Restore Defaults:
        RestoreDefaults()

        'Rollback Everything:
        rc = CInt(MainForm.HiddenTableAdapter.CountHidden())

        While rc > 0
            'Collect Information for Rollback:
            Dim lngNewQSID As Long = CInt(MainForm.HiddenTableAdapter.GetMaxQSID())
            strNewFolder = MainForm.HiddenTableAdapter.GetMaxFolder(CInt(lngNewQSID))
            strNewFile = MainForm.HiddenTableAdapter.GetMaxFile(CInt(lngNewQSID))
            intNewOrigAtt = CShort(MainForm.HiddenTableAdapter.GetMaxOrigAtt(CInt(lngNewQSID)))

            'Do Rollback:
            DoRollBack(CInt(intNewOrigAtt), strNewFolder, strNewFile, CStr(lngNewQSID))

            rc = CInt(MainForm.HiddenTableAdapter.CountHidden())

        End While

        MainForm.ShowUnlocked.Visible = False

        Return (0)

    End Function

End Module
