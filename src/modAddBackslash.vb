''' <summary>
''' Returns the path with a trailing backslash, adding one only when it is missing.
''' </summary>
Module modAddBackslash
    Public Function AddBackslash(ByVal sThePath As String) As String
        If StrComp(Right(sThePath, 1), "\") <> 0 Then
            sThePath = sThePath & "\"
        End If

        AddBackslash = sThePath
    End Function
End Module
