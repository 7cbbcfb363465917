Option Strict Off
Option Explicit On
Module modShow
    ''' <summary>
    ''' Reveals the grid's selected hidden object in stages: decode its stored password, check it
    ''' against GetPassword, restore the original attributes, then remove its table row and its
    ''' registry key. Each stage moves ProgressBarShow forward. A failing stage shows a message and
    ''' jumps to EndofCode, so the later stages are skipped and the object stays listed.
    ''' </summary>
    Public Sub DoShow(ByVal Silent As Boolean)

        ' With this in effect a runtime error inside this sub does not stop it; execution carries
        ' on at the next statement.
        On Error Resume Next

        Dim lngAns As Integer
        Dim boolDelFile As Boolean
        Dim boolDelReg As Boolean
        Dim strFolder As String
        Dim strFile As String
        Dim strOldPassword As String
        Dim intOrigAtt As Integer
        Dim intRegQSID As Integer

        strFolder = ""
        strFile = ""
        strOldPassword = ""
        intOrigAtt = 0

        'Get Row Index and Selected File/Folder:
        If Reveal.DataGridViewShow.CurrentRow.Selected = False Then
            MsgBox("You Must Choose A Folder Or File To Unlock.", vbCritical, "Choose Folder Or File:")
            Exit Sub
        End If

        Dim lngRowIndex As Integer
        lngRowIndex = Reveal.DataGridViewShow.CurrentRow.Index

        ' Row columns are read by position: 0 is the folder path, 1 is the file name or the
        ' "{Folder Only}" marker, 2 is the encoded password, 3 is the original attribute value,
        ' and 4 is the numeric ID used as both table key and registry subkey name.
        strFolder = Reveal.DataGridViewShow.Rows(lngRowIndex).Cells(0).Value.ToString
        strFile = Reveal.DataGridViewShow.Rows(lngRowIndex).Cells(1).Value.ToString
        strOldPassword = Reveal.DataGridViewShow.Rows(lngRowIndex).Cells(2).Value.ToString
        intOrigAtt = CInt(Reveal.DataGridViewShow.Rows(lngRowIndex).Cells(3).Value.ToString)
        intRegQSID = CInt(Reveal.DataGridViewShow.Rows(lngRowIndex).Cells(4).Value.ToString)

        ' The "{Folder Only}" marker in the file column means the row stands for the folder
        ' itself. The same test picks the message wording here and, in ShowObject, whether a
        ' folder or a file is changed.
        If strFile = "{Folder Only}" Then
            lngAns = MsgBox("Reveal The " & strFolder & " Folder" & vbCrLf & vbCrLf & "Are You Sure?", MsgBoxStyle.YesNo, "Hide Folder")
            If lngAns = MsgBoxResult.No Then Exit Sub
        Else
            lngAns = MsgBox("Reveal The " & strFile & " File" & vbCrLf & vbCrLf & "Are You Sure?", MsgBoxStyle.YesNo, "Hide File")
            If lngAns = MsgBoxResult.No Then Exit Sub
        End If

        'Hide DataGridViewShow:
        Reveal.DataGridViewShow.Visible = False

        'Hide Instruction Label:
        Reveal.lblShowInstruction.Visible = False

        If strFile = "{Folder Only}" Then
            Reveal.lblShow.Text = "Retrieving Folder Password..."
        Else
            Reveal.lblShow.Text = "Retrieving File Password..."
        End If
        ' DoEvents lets the form repaint the new label text, and the 250 ms sleep keeps each stage
        ' message readable; the same pair follows every status change below.
        Application.DoEvents()
        Sleep(250)
        ' The password is stored shifted, and OldString undoes the shift before the comparison.
        strOldPassword = OldString(strOldPassword)

        Reveal.ProgressBarShow.Value = 1

        If strFile = "{Folder Only}" Then
            Reveal.lblShow.Text = "Requesting Folder Password..."
        Else
            Reveal.lblShow.Text = "Requesting File Password..."
        End If
        Application.DoEvents()
        Sleep(250)
        'Get Password From User, Decode, and Attempt to Show the Folder or File:
        If strOldPassword <> GetPassword() Then
            MsgBox("A Password Is Required To Unlock Folders Or Files.", vbCritical, "Password Required:")
            GoTo EndofCode
        End If

        Reveal.ProgressBarShow.Value = 2

        If strFile = "{Folder Only}" Then
            Reveal.lblShow.Text = "Revealing Folder..."
        Else
            Reveal.lblShow.Text = "Revealing File..."
        End If
        Application.DoEvents()
        Sleep(250)
        ' Attributes are restored before any record is removed, so a failed reveal leaves the
        ' table row and the registry key in place and the object stays listed.
        boolDelFile = ShowObject(strFolder, strFile, CStr(intOrigAtt))
        If boolDelFile = False Then
            MsgBox("An Error Occurred While Revealing The Object.", vbCritical, "Reveal Error:")
            GoTo EndofCode
        End If

        Reveal.ProgressBarShow.Value = 3

        If strFile = "{Folder Only}" Then
            Reveal.lblShow.Text = "Deleting Folder Data..."
        Else
            Reveal.lblShow.Text = "Deleting File Data..."
        End If
        Application.DoEvents()
        Sleep(250)
        ' boolDelFile is reused here to hold the result of the table delete.
        boolDelFile = DeleteHidden(intRegQSID)
        If boolDelFile = False Then
            MsgBox("An Error Occurred While Deleting The Object Data.", vbCritical, "Delete Error:")
            GoTo EndofCode
        End If

        Reveal.ProgressBarShow.Value = 4

        If strFile = "{Folder Only}" Then
            Reveal.lblShow.Text = "Unregistering Folder..."
        Else
            Reveal.lblShow.Text = "Unregistering File..."
        End If
        Application.DoEvents()
        Sleep(250)
        ' The ID is passed as text because it names the registry subkey. The table row is already
        ' gone at this point, so a failure here leaves only the registry key behind.
        boolDelReg = DestroyRegKey(CStr(intRegQSID))
        If boolDelReg = False Then
            MsgBox("An Error Occurred While Unregistering The Object.", vbCritical, "Registry Error:")
            GoTo EndofCode
        End If

        Reveal.ProgressBarShow.Value = 5

        Reveal.lblShow.Text = "Completing Operation..."
        Application.DoEvents()
        Sleep(250)

        'Opperation Complete:
        Reveal.DataGridViewShow.ClearSelection()
        Reveal.ProgressBarShow.Value = 6

        ' Refilling the grid's data from the table drops the revealed row from the grid.
        MainForm.HiddenTableAdapter.Fill(Reveal.QSDataSet.Hidden)
        Reveal.DataGridViewShow.Refresh()

        Reveal.DataGridViewShow.Visible = True

        My.Settings.LockedObjects = MainForm.HiddenTableAdapter.CountHidden()

        If strFile = "{Folder Only}" Then
            MsgBox("The Folder " & strFolder & " Has Been Revealed.", vbInformation, "Operation Complete:")
        Else
            ' The full path is rebuilt as folder, backslash, file, which is the same form
            ' ShowObject uses to find the file.
            MsgBox("The File " & strFolder & "\" & strFile & " Has Been Revealed.", vbInformation, "Operation Complete:")
        End If

        'Show Instruction Label:
        Reveal.lblShowInstruction.Visible = True

' Reached by every failure jump and by falling through after success, so the reset below runs in
' both cases.
EndofCode:

        Reveal.ProgressBarShow.Value = 0

        'Show DataGridViewShow:
        Reveal.DataGridViewShow.Visible = True

        'Show Instruction Label:
        Reveal.lblShowInstruction.Visible = True

        'Clear Selection:
        Reveal.DataGridViewShow.ClearSelection()

        Reveal.lblShow.Text = ""

        Dim lngHiddenObjects As Integer
        lngHiddenObjects = MainForm.HiddenTableAdapter.CountHidden()

        ' When no hidden records remain, Reveal has nothing left to list, so control returns to
        ' MainForm with ShowUnlocked hidden.
        If lngHiddenObjects = 0 Then
            MainForm.ShowUnlocked.Visible = False
            MainForm.Show()
            Reveal.Close()
        End If

    End Sub

    ''' <summary>
    ''' A prompt is shown only when no application password is stored; otherwise the value comes
    ''' from ReadAppPassword and the user is not asked.
    ''' </summary>
    Private Function GetPassword() As String

        On Error Resume Next

        Dim StrPass As String
        'Check Stored Password:
        If My.Settings.AppPassword = "" Then
            StrPass = InputBox("Please Enter A Password.", "Folder Password")
            ' Cancelling the InputBox also gives an empty string, so cancel and empty input end
            ' the same way.
            If StrPass = "" Then Return ""
        Else
            StrPass = ReadAppPassword()
        End If
        Return StrPass

    End Function

    ''' <summary>
    ''' Reverses the stored encoding by lowering each character code by 100. For example, a
    ''' character with code 197 becomes code 97, which is "a". The output has the same length as the
    ''' input.
    ''' </summary>
    Private Function OldString(ByVal InputName As String) As String

        On Error Resume Next

        Dim original As String
        Dim MaxLen As Short
        Dim Counter As Short
        Dim Encrypted As Short

        original = ""
        MaxLen = Len(InputName)
        ' For empty input MaxLen is 0, so the loop body never runs.
        For Counter = 1 To MaxLen
            Encrypted = Asc(Mid(InputName, Counter, 1))
            original = original & Chr(Encrypted - 100)
        Next

        Return original

    End Function

    ''' <summary>
    ''' Uses its own table adapter instance, and any exception from the delete becomes a False
    ''' result.
    ''' </summary>
    Public Function DeleteHidden(ByVal QSID As Integer) As Boolean

        Try
            'Create Hidden Table Adapter:
            Dim HiddenTableAdapter As New QwikSecure.QSDataSetTableAdapters.HiddenTableAdapter()
            'Delete Hidden Object:
            HiddenTableAdapter.DeleteHidden(QSID)
            'Return True:
            Return True
        Catch ex As Exception
            'Return False:
            Return False
        End Try

    End Function

    Public Function DestroyRegKey(ByVal QSID As String) As Boolean

        Try
            ' DeleteSubKey throws when the key is missing or still has subkeys, so either case
            ' returns False.
            My.Computer.Registry.ClassesRoot.DeleteSubKey("Draritra\Lock\" & QSID)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Uses late binding to the Scripting.FileSystemObject COM object, which Option Strict Off
    ''' allows. Setting the attributes to the saved value undoes the change made when the object was
    ''' hidden. The declared result type is Object, holding True or False.
    ''' </summary>
    Public Function ShowObject(ByVal Folder As String, ByVal File As String, ByVal OrigAtt As String)

        Dim objFSO, objFile, objFolder
        Try
            objFSO = CreateObject("Scripting.FileSystemObject")
            If File = "{Folder Only}" Then
                ' getFolder and getFile raise an error for a missing path, and the Catch turns
                ' that into False.
                objFolder = objFSO.getfolder(Folder)
                objFolder.attributes = CInt(OrigAtt)
            Else
                objFile = objFSO.getFile(Folder & "\" & File)
                objFile.attributes = CInt(OrigAtt)
            End If
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

End Module
