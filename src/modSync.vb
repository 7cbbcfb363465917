Imports Microsoft.Win32

Module modSync
    ''' <summary>
    ''' Rebuilds the Hidden table from the registry. Each subkey of HKEY_CLASSES_ROOT\Draritra\Lock
    ''' is one hidden object: its name is the ID, and its values hold the folder, file, original
    ''' attributes and password. The table is emptied first, so after a full run its rows match the
    ''' subkeys.
    ''' </summary>
    Public Sub Synchronize()
        Dim HiddenQSID As Long = 0
        Dim HiddenFolder As String = ""
        Dim HiddenFile As String = ""
        Dim HiddenOrigAtt As String = ""
        Dim HiddenPassword As String = ""

        'Get Registry Key:
        Dim rk As RegistryKey
        Dim regRoot As RegistryKey = My.Computer.Registry.ClassesRoot
        With regRoot

            Dim strKeyPath As String = "Draritra\Lock"
            Try
                'Open Registry Key:
                rk = .OpenSubKey(strKeyPath)

                'If not exist then create:
                If rk Is Nothing Then rk = .CreateSubKey(strKeyPath)

            Catch ex As Exception
                ' On failure the root is closed and the jump skips the table flush, so the
                ' existing rows remain.
                MsgBox(ex.Message)
                .Close()
                GoTo CloseRoot
            End Try
        End With

        'Flush Database:
        MainForm.HiddenTableAdapter.DeleteAllQuery()

        'Collect Information:
        Try
            Dim KeyToCollect As RegistryKey
            Dim SubKeyToCollect As String
            Dim SubValueToCollect As String

            'Process Each QSID:
            For Each SubKeyToCollect In rk.GetSubKeyNames

                'Open QSID:
                KeyToCollect = rk.OpenSubKey(SubKeyToCollect)

                'Set QSID:
                HiddenQSID = CLng(SubKeyToCollect)

                'Process Values:
                For Each SubValueToCollect In KeyToCollect.GetValueNames
                    Select Case SubValueToCollect
                        Case "Folder"
                            'Set Folder:
                            HiddenFolder = CStr(KeyToCollect.GetValue(SubValueToCollect))
                        Case "File"
                            'Set File:
                            HiddenFile = CStr(KeyToCollect.GetValue(SubValueToCollect))
                        Case "OrigAtt"
                            'Set Original Attribute:
                            HiddenOrigAtt = CStr(KeyToCollect.GetValue(SubValueToCollect))
                        Case "Password"
                            'Set Password:
                            HiddenPassword = CStr(KeyToCollect.GetValue(SubValueToCollect))
                        ' Values with any other name are ignored.
                        Case Else
                        ' Do Nothing:
                    End Select
                Next
                KeyToCollect.Close()

                'Insert Into Table:
                MainForm.HiddenTableAdapter.InsertHidden(CShort(HiddenQSID), HiddenFolder, HiddenFile, HiddenPassword, CShort(HiddenOrigAtt))

            Next

        Catch ex As Exception
            MsgBox(ex.Message)
            'Ignore Any Errors:
        End Try

' Reached after normal completion and after a failed open; on that path rk was never assigned and
' stays Nothing.
CloseRoot:
        'Close Registry Keys:
        If rk IsNot Nothing Then rk.Close()
        regRoot.Close()

    End Sub
End Module
