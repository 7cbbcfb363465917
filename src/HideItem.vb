Imports System.IO

Public Class HideItem

    Private Declare Function GetDriveType Lib "kernel32" Alias "GetDriveTypeA" (ByVal nDrive As String) As Integer
    Private Sub HideItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Set appears of form lables and buttons
        On Error Resume Next
        ' Under Resume Next a failing assignment is skipped and loading goes on.
        DriveListBoxLock.Drive = "C:\"
        DirListBoxLock.Path = "C:\"
        FileListBoxLock.Path = "C:\"
        lblPathDesc.Text = "c:\"
        lblFileDesc.Text = ""

        ' A failed InitScreen only shows a message; the form still opens.
        If InitScreen("Lock") = False Then
            MsgBox("There Has Been An Error While Loading The Hide Form." & vbCrLf & vbCrLf & _
                   "Please Contact Us At www.ElmeLix.com.", MsgBoxStyle.Critical, "Screen Setup Error:")
        End If

        lblHideInstruction.Text = "Double Click A File Or Folder To Hide."

        'Set tooltips for form
        ToolTipHide.Active = My.Settings.ToolTips
    End Sub
    Private Sub ButtonLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLock.Click
        'Begin file hiding process

        On Error Resume Next

        ' Hiding is blocked only when no trial time is left and no license key is stored.
        If My.Settings.TimeLeftOnTrial = 0 And My.Settings.LicenseKey = "" Then
            MsgBox("Your Trial Period Has Expired." & vbCrLf & vbCrLf & _
                   "Click The Register Link In The Upper Right Hand Corner " & vbCrLf & _
                   "Of The Main Screen To Register QwikSecure.", MsgBoxStyle.Critical, "Trial Period Expired:")
            Exit Sub
        End If
        DoHide()
        lblHideInstruction.Text = "Double Click A File Or Folder To Hide."
    End Sub

    Private Sub ButtonBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBack.Click

        Dim UnhideCheck As Integer

        ' ShowUnlocked is set from the stored hidden count before the main screen is shown again.
        UnhideCheck = MainForm.HiddenTableAdapter.CountHidden()

        If UnhideCheck = 0 Then
            MainForm.ShowUnlocked.Visible = False
        Else
            MainForm.ShowUnlocked.Visible = True
        End If

        'Go back to the main screen.
        MainForm.Show()
        Me.Close()

    End Sub

    Private Sub DriveListBoxLock_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles DriveListBoxLock.DropDownClosed
        ' dont allow hiding items in CD-rom Drive, also check to see if there
        ' are any files on the selected drive before continuing
        On Error Resume Next
        Dim CurrentDrive As String
        Dim CurrentDriveType As Integer
        ' The first three characters of the Drive text are trimmed and given a backslash, e.g. "d:
        ' [DATA]" becomes "d:\". This is the root form GetDriveType expects.
        CurrentDrive = Strings.Left(DriveListBoxLock.Drive, 3)
        CurrentDrive = Microsoft.VisualBasic.Trim(CurrentDrive) & "\"
        ' GetDriveType returns the DriveType values; 0 and 1 (unknown, no root) fall to Case Else.
        CurrentDriveType = GetDriveType(CurrentDrive)
        Select Case CurrentDriveType
            Case DriveType.Removable, DriveType.Fixed, DriveType.Network, DriveType.Ram
            Case DriveType.CDRom
                MsgBox("You Cannot Hide Folders Or Files On A CD-Rom Or DVD." & vbCrLf & vbCrLf & _
                       "Please Choose Another Drive.", MsgBoxStyle.Critical, "Invalid Drive:")
                DriveListBoxLock.Drive = "C:"
                Exit Sub
            Case Else
                MsgBox("This Is An Unrecognizable Drive Type." & vbCrLf & vbCrLf & _
                       "Please Choose Another Drive.", MsgBoxStyle.Critical, "Invalid Drive:")
                DriveListBoxLock.Drive = "C:"
                Exit Sub
        End Select
        ' Only a drive of an accepted type gets here, to be tested for content.
        If TestForContent(CurrentDrive) = False Then
            MsgBox("There Are No Folders Or Files On This Drive." & vbCrLf & vbCrLf & _
                   "Please Choose Another Drive.", MsgBoxStyle.Critical, "Invalid Drive:")
            DriveListBoxLock.Drive = "C:"
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the drive lists at least one folder or file. Returns False when it lists
    ''' none, or when both calls throw.
    ''' </summary>
    Public Function TestForContent(ByVal driveLetter As String) As Boolean
        Dim MyDrive As New DirectoryInfo(driveLetter)

        Try
            Return MyDrive.GetDirectories().Length > 0 OrElse MyDrive.GetFiles().Length > 0
        Catch ex As Exception
            Try
                Return MyDrive.GetFiles().Length > 0
            Catch ex2 As Exception
                Return False
            End Try
        End Try

    End Function

    Private Sub DriveListBoxLock_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DriveListBoxLock.SelectedIndexChanged
        'Set tthe folder and file list boxes to match the selected drive
        On Error Resume Next
        Dim BoxText As String
        BoxText = Strings.Left(DriveListBoxLock.Drive, 3)
        BoxText = Microsoft.VisualBasic.Trim(BoxText) & "\"
        DirListBoxLock.Path = BoxText
        FileListBoxLock.Path = BoxText
        lblPathDesc.Text = BoxText
        lblFileDesc.Text = ""

        lblHideInstruction.Text = "Double Click On A Folder Or File."

    End Sub

    Private Sub DirListBoxLock_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DirListBoxLock.DoubleClick
        'Allow user to select more items from within the folder by 
        'changing the file folder to match the open folder.
        FileListBoxLock.Path = DirListBoxLock.Path
        lblPathDesc.Text = DirListBoxLock.Path
        lblFileDesc.Text = ""
        lblHideInstruction.Text = "Click On A File Or The 'Hide' Button."
    End Sub

    Private Sub FileListBoxLock_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListBoxLock.DoubleClick
        'Allow user to double click any file within the open folder.
        lblFileDesc.Text = FileListBoxLock.SelectedItem
        lblHideInstruction.Text = "Click The 'Hide' Button."
    End Sub

End Class
