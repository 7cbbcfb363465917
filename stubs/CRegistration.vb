' Stand-in for the licence-key check. Its key scheme is in none of QwikSecure's files, so none is
' made up here: IsKeyOK refuses every key, and the trial stays in force.

Public Class CRegistration

    Public Function IsKeyOK(ByVal LicenseKey As String, ByVal RegCode As String) As Boolean
        Return False
    End Function

End Class
