''' <summary>
''' Hides a chosen folder or file through a chain of checks, with DoHide driving the whole flow from
''' the HideItem form's labels. It refuses root drives and excluded paths via TestExclusions, gets a
''' password from SetPassword and shifts its characters with NewString. It then reads the item's
''' attributes, inserts a row through SaveHidden, changes the attributes in HideObject and records
''' the same data under a registry key in CreateRegKey. Each step must succeed before the next runs,
''' and a refusal, failure or runtime error falls through to the RollBack label, which undoes the
''' saved entry once an id exists.
''' </summary>
Module modHide
    Public Declare Sub Sleep Lib "kernel32" _
    (ByVal dwMilliseconds As Integer)

    Public Sub DoHide()
        ' Any runtime error jumps to RollBack. Only the success branch leaves through Exit Sub
        ' before reaching it, so every refusal or failure branch below also ends in the rollback
        ' and UI reset.
        On Error GoTo RollBack
        Dim ExclusionFlag As Integer
        Dim Password As String
        Dim RegCreateFlag As Integer
        Dim OrigAttributes As Integer
        Dim RowCount As Integer
        Dim MaxFileId As Integer
        Dim Index As Integer
        Dim PathString As String

        Password = ""
        RegCreateFlag = 0
        RowCount = 0

        ' Blocks hiding a whole drive, and only when no file is selected. The drive list's text
        ' starts with the letter and colon, so for drive "c:" the test compares the lower-cased
        ' path with "c:\".
        If LCase(HideItem.lblPathDesc.Text) = Trim(Left(HideItem.DriveListBoxLock.Drive, 2)) & "\" AndAlso _
             HideItem.lblFileDesc.Text = "" Then
            MsgBox(HideItem.lblPathDesc.Text & " Is A Root Drive And Can't Be Hidden", MsgBoxStyle.Critical, "Illegal Operation:")
            Exit Sub
        End If
        If HideItem.lblFileDesc.Text = "" Then
            If MsgBox("Hide The " & HideItem.lblPathDesc.Text & " Folder" & vbCrLf & vbCrLf & "Are You Sure?", _
                    MsgBoxStyle.YesNo, "Hide Folder") = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            If MsgBox("Hide The " & HideItem.lblFileDesc.Text & " File" & vbCrLf & vbCrLf & "Are You Sure?", _
                    MsgBoxStyle.YesNo, "Hide File") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' Hides the selection panel and instructions while the steps run. They come back at the
        ' end of the success branch or in RollBack.
        HideItem.PanelLock.Visible = False
        HideItem.lblHideInstruction.Visible = False
        HideItem.lblLock.Text = "Testing Exclusions..."
        ' DoEvents lets the new status text paint before the 250 ms Sleep blocks the UI thread.
        Application.DoEvents()
        Sleep(250)

        ' Only the folder path is tested, so a file is judged by the folder that holds it.
        ExclusionFlag = TestExclusions(HideItem.lblPathDesc.Text)
        'Validate Folder
        Select Case ExclusionFlag
            Case 1
                MsgBox(HideItem.lblPathDesc.Text & " Is A System Folder And Can't Be Hidden", MsgBoxStyle.Critical, "Illegal Operation:")
            Case 2
                MsgBox(HideItem.lblFileDesc.Text & " Is A File In A System Folder And Can't Be Hidden", MsgBoxStyle.Critical, "Illegal Operation:")
            Case 3
                MsgBox(HideItem.lblPathDesc.Text & " Is QwikSecure's Folder And Can't Be Hidden", MsgBoxStyle.Critical, "Illegal Operation:")
            Case Else
                HideItem.ProgressBarLock.Value = 1
                HideItem.lblLock.Text = "Requesting Password..."
                Application.DoEvents()
                Sleep(250)

                ' An empty result means no usable password, and nothing has been written yet at
                ' this point.
                Password = SetPassword()
                If Password = "" Then
                    MsgBox("A Password Is Required To Protect Folders Or Files.", _
                        MsgBoxStyle.Critical, "Illegal Operation:")
                Else
                    HideItem.ProgressBarLock.Value = 2
                    If HideItem.lblFileDesc.Text = "" Then
                        HideItem.lblLock.Text = "Encrypting Folder Referances..."
                    Else
                        HideItem.lblLock.Text = "Encrypting File Referances..."
                    End If
                    Application.DoEvents()
                    Sleep(250)
                    ' The transformed password is the one that both SaveHidden and CreateRegKey
                    ' store.
                    Password = NewString(Password)

                    HideItem.ProgressBarLock.Value = 3
                    If HideItem.lblFileDesc.Text = "" Then
                        HideItem.lblLock.Text = "Retrieving Folder Data..."
                    Else
                        HideItem.lblLock.Text = "Retrieving File Data..."
                    End If
                    Application.DoEvents()
                    Sleep(250)
                    OrigAttributes = GetAttributes(HideItem.lblPathDesc.Text, HideItem.lblFileDesc.Text)

                    HideItem.ProgressBarLock.Value = 4
                    If HideItem.lblFileDesc.Text = "" Then
                        HideItem.lblLock.Text = "Saving Folder State..."
                    Else
                        HideItem.lblLock.Text = "Saving File State..."
                    End If
                    Application.DoEvents()
                    Sleep(250)
                    ' SaveHidden returns -1 for any error inside it, and every -1 is reported here
                    ' as an item that is already hidden.
                    RowCount = SaveHidden(HideItem.lblPathDesc.Text, HideItem.lblFileDesc.Text, Password, OrigAttributes)
                    If RowCount = -1 Then
                        If HideItem.lblFileDesc.Text = "" Then
                            MsgBox("The " & HideItem.lblPathDesc.Text & " Folder Has Already Been Hidden.", _
                                MsgBoxStyle.Critical, "Operation Aborted:")
                        Else
                            MsgBox("The " & HideItem.lblFileDesc.Text & " File Has Already Been Hidden.", _
                                MsgBoxStyle.Critical, "Operation Aborted:")
                        End If
                    Else
                        ' MaxFileId stays 0 until this point, which the RollBack check uses to
                        ' tell whether anything was saved. The same value becomes the registry
                        ' subkey name.
                        MaxFileId = RowCount

                        HideItem.ProgressBarLock.Value = 5
                        If HideItem.lblFileDesc.Text = "" Then
                            HideItem.lblLock.Text = "Hiding Folder..."
                        Else
                            HideItem.lblLock.Text = "Hiding File..."
                        End If
                        Application.DoEvents()
                        Sleep(250)
                        ' If HideObject fails, the saved row already has an id, so the
                        ' fall-through to RollBack undoes it.
                        If Not HideObject(HideItem.lblPathDesc.Text, HideItem.lblFileDesc.Text) Then
                            If HideItem.lblFileDesc.Text = "" Then
                                MsgBox("An Error Occurred While Protecting The " & HideItem.lblPathDesc.Text & " Folder.", _
                                    MsgBoxStyle.Critical, "Operation Aborted:")
                            Else
                                MsgBox("An Error Occurred While Protecting The " & HideItem.lblFileDesc.Text & " File.", _
                                    MsgBoxStyle.Critical, "Operation Aborted:")
                            End If
                        Else
                            HideItem.ProgressBarLock.Value = 6
                            If HideItem.lblFileDesc.Text = "" Then
                                HideItem.lblLock.Text = "Registering Folder..."
                            Else
                                HideItem.lblLock.Text = "Registering File..."
                            End If
                            Application.DoEvents()
                            Sleep(250)
                            ' CreateRegKey returns a Boolean. Stored in an Integer, True becomes
                            ' -1 and False becomes 0, so only a zero is treated as failure.
                            RegCreateFlag = CreateRegKey(HideItem.lblPathDesc.Text, HideItem.lblFileDesc.Text, _
                                Password, MaxFileId, OrigAttributes)
                            If RegCreateFlag = 0 Then
                                If HideItem.lblFileDesc.Text = "" Then
                                    MsgBox("An Error Occurred While Protecting The " & HideItem.lblPathDesc.Text & " Folder.", _
                                        MsgBoxStyle.Critical, "Operation Aborted:")
                                Else
                                    MsgBox("An Error Occurred While Protecting The " & HideItem.lblFileDesc.Text & " File.", _
                                        MsgBoxStyle.Critical, "Operation Aborted:")
                                End If
                            Else
                                HideItem.ProgressBarLock.Value = 7
                                HideItem.lblLock.Text = "Completing Operation..."
                                Application.DoEvents()
                                Sleep(250)
                                If HideItem.lblFileDesc.Text = "" Then
                                    MsgBox("The Folder " & HideItem.lblPathDesc.Text & " Has Been Hidden.", _
                                        MsgBoxStyle.Information, "Operation Succeeded:")
                                    HideItem.lblPathDesc.Text = ""
                                    HideItem.lblFileDesc.Text = ""

                                    ' After a folder is hidden, the lists move to its parent. For
                                    ' "C:\Data\Secret", InStrRev finds the last backslash at
                                    ' position 8 and Left keeps "C:\Data\".
                                    Index = InStrRev(HideItem.DirListBoxLock.Path, "\")
                                    PathString = Left(HideItem.DirListBoxLock.Path, Index)

                                    HideItem.DirListBoxLock.Path = PathString
                                    HideItem.FileListBoxLock.Path = HideItem.DirListBoxLock.Path
                                    HideItem.lblPathDesc.Text = PathString
                                Else
                                    MsgBox("The File " & HideItem.lblFileDesc.Text & " Has Been Hidden.", _
                                        MsgBoxStyle.Information, "Operation Succeeded:")
                                    HideItem.lblFileDesc.Text = ""
                                    HideItem.FileListBoxLock.Refresh()
                                End If
                                HideItem.PanelLock.Visible = True
                                HideItem.ProgressBarLock.Value = 0

                                ' Refreshes the stored count of hidden items from the table so
                                ' that it includes the new row.
                                My.Settings.LockedObjects = MainForm.HiddenTableAdapter.CountHidden
                                HideItem.lblHideInstruction.Visible = True

                                Exit Sub
                            End If
                        End If
                    End If
                End If
        End Select

RollBack:
        ' Only an item that was saved (MaxFileId set) can have had anything changed to undo.
        If MaxFileId <> 0 Then modRollBack.DoRollBack(OrigAttributes, HideItem.lblPathDesc.Text, HideItem.lblFileDesc.Text, MaxFileId)
        HideItem.ProgressBarLock.Value = 0
        HideItem.PanelLock.Visible = True
        HideItem.lblHideInstruction.Visible = True
        HideItem.lblLock.Text = ""
    End Sub

    ''' <summary>
    ''' Returns 1 for an exact excluded folder, 2 for a path under an excluded prefix, 3 for a path
    ''' containing the fixed name text (compared without case), and 0 when hiding is allowed. Exact
    ''' matches are tested first because "C:\WUTEMP" itself would also pass the prefix test and
    ''' return 2. Prefix tests run before the name test, so a name match under "C:\Program Files"
    ''' gives 2, not 3. For example, "c:\windows\temp" upper-cases to a string whose first six
    ''' characters are "C:\WIN", giving 2.
    ''' </summary>
    Private Function TestExclusions(ByVal FolderName As String) As Integer
        On Error Resume Next
        Select Case UCase(FolderName)
            Case "C:\WUTEMP"
                Return 1
            Case "C:\DOCUMENTS AND SETTINGS"
                Return 1
        End Select

        If UCase(Left(FolderName, 9)) = "C:\WUTEMP" Then
            Return 2
        ElseIf UCase(Left(FolderName, 6)) = "C:\WIN" Then
            Return 2
        ElseIf UCase(Left(FolderName, 25)) = "C:\DOCUMENTS AND SETTINGS" Then
            Return 2
        ElseIf UCase(Left(FolderName, 16)) = "C:\PROGRAM FILES" Then
            Return 2
        ElseIf (InStr(1, FolderName, "QwikSecure", CompareMethod.Text) <> 0) Then
            Return 3
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Prompts only when no application password is set; otherwise it uses ReadAppPassword's
    ''' result. An empty entry or Cancel in the InputBox yields "", which DoHide treats as no
    ''' password.
    ''' </summary>
    Private Function SetPassword() As String
        On Error Resume Next

        If My.Settings.AppPassword = "" Then
            SetPassword = InputBox("Please Enter A Password.", "Folder Password")
            If SetPassword = "" Then
                Return ""
            End If
        Else
            SetPassword = ReadAppPassword()
        End If
    End Function

    ''' <summary>
    ''' Builds the stored form of the password by adding 100 to each character code, so "AB" (65,
    ''' 66) becomes Chr(165) &amp; Chr(166). An empty input gives "".
    ''' </summary>
    Private Function NewString(ByVal InputName As String) As String
        On Error Resume Next
        Dim Index As Short
        Dim MaxLen As Short
        Dim MyChar As Short

        NewString = ""
        MaxLen = Len(InputName)
        For Index = 1 To MaxLen
            MyChar = Asc(Mid(InputName, Index, 1))
            NewString = NewString & Chr(MyChar + 100)
        Next Index
    End Function

    ''' <summary>
    ''' Reads the attribute bits through the Scripting.FileSystemObject COM object. It uses the
    ''' folder itself when File is empty, otherwise Folder &amp; "\" &amp; File. Errors are ignored,
    ''' so if the item can't be found the function returns its default of 0.
    ''' </summary>
    Private Function GetAttributes(ByVal Folder As String, ByVal File As String) As Integer
        On Error Resume Next
        Dim fs As Object                ' File System object
        Dim FileObj As Object           ' File/folder object

        fs = CreateObject("Scripting.FileSystemObject")
        If File = "" Then
            FileObj = fs.getfolder(Folder)
        Else
            FileObj = fs.getfile(Folder & "\" & File)
        End If

        GetAttributes = FileObj.attributes
    End Function

    ''' <summary>
    ''' Inserts the hidden item with the next id and returns what GetRows reports on a new adapter.
    ''' The id is 1 for an empty table, otherwise one above the current maximum (a maximum of 7
    ''' gives 8). A folder is stored with "{Folder Only}" as its file name, the same marker
    ''' CreateRegKey writes. Any error, including an id or attribute value too large for CShort,
    ''' jumps to RollBack and returns -1.
    ''' </summary>
    Private Function SaveHidden(ByVal Folder As String, ByVal File As String, ByVal Password As String, _
                     ByVal OrigAtt As Integer) As Integer
        On Error GoTo RollBack
        Dim RowCount As Integer
        Dim MaxFileId As Integer
        Dim qshTable As QSDataSetTableAdapters.HiddenTableAdapter

        RowCount = MainForm.HiddenTableAdapter.CountHidden
        If RowCount = 0 Then
            MaxFileId = 1
        Else
            MaxFileId = MainForm.HiddenTableAdapter.GetMaxQSID
            MaxFileId = MaxFileId + 1
        End If

        If File = "" Then
            File = "{Folder Only}"
        End If
        qshTable = New QSDataSetTableAdapters.HiddenTableAdapter
        qshTable.InsertHidden(CShort(MaxFileId), Folder, File, Password, CShort(OrigAtt))

        Return qshTable.GetRows().Value

RollBack:
        Return -1
    End Function

    ''' <summary>
    ''' Creates a subkey under HKEY_CLASSES_ROOT named by the item id, then writes the folder,
    ''' original attributes, file name (or the folder marker) and transformed password as string
    ''' values. Close releases the handle from CreateSubKey before SetValue reopens the key by its
    ''' full path. Any exception, such as lacking write access to that hive, returns False.
    ''' </summary>
    Private Function CreateRegKey(ByVal Folder As String, ByVal File As String, ByVal Pswd As String, _
                        ByVal FileId As Integer, ByVal OrigAtt As Integer) As Boolean
        Try
            Dim NewFileId As String
            Dim OriginalAttributes As String

            NewFileId = CStr(FileId)
            OriginalAttributes = CStr(OrigAtt)

            If File = "" Then
                File = "{Folder Only}"
            End If
            My.Computer.Registry.ClassesRoot.CreateSubKey("Draritra\Lock\" & NewFileId).Close()
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\Draritra\Lock\" & NewFileId, "Folder", Folder)
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\Draritra\Lock\" & NewFileId, "OrigAtt", OriginalAttributes)
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\Draritra\Lock\" & NewFileId, "File", File)
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\Draritra\Lock\" & NewFileId, "Password", Pswd)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Assigns -1 to the attributes of the folder or file through the FileSystemObject. Any error
    ''' in creating the object, finding the item or setting the value returns False.
    ''' </summary>
    Private Function HideObject(ByVal Folder As String, ByVal File As String) As Boolean
        Try
            Dim fs As Object                ' File System object
            Dim FileObj As Object           ' File/folder object

            fs = CreateObject("Scripting.FileSystemObject")
            If File = "" Then
                FileObj = fs.getfolder(Folder)
                FileObj.attributes = -1
            Else
                FileObj = fs.getfile(Folder & "\" & File)
                FileObj.attributes = -1
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
