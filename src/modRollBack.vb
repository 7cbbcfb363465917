''' <summary>
''' Runs ShowObject, DeleteHidden and DestroyRegKey in turn; an error in one never stops the rest.
''' </summary>
Module modRollBack

    Public Sub DoRollBack(ByVal OrigAtt As Integer, ByVal Folder As String, ByVal File As String, ByVal QSID As String)
        On Error Resume Next

        ShowObject(Folder, File, OrigAtt)

        DeleteHidden(QSID)

        DestroyRegKey(QSID)

    End Sub

End Module
