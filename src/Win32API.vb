Public Class Win32API

    ''' <summary>
    ''' Passed to CreateDirectory; the folder gets the default security.
    ''' </summary>
    Public Structure SECURITY_ATTRIBUTES
        Public nLength As Integer
    End Structure

    ''' <summary>
    ''' Creates the folder and its parents. kernel32 is not there under Mono, so System.IO does the
    ''' work, with the backslashes turned into this system's separator as the file streams that
    ''' then open the folder's files turn them.
    ''' </summary>
    Public Shared Function CreateDirectory(ByVal lpPathName As String, ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES) As Boolean
        Return System.IO.Directory.CreateDirectory(lpPathName.Replace("\"c, System.IO.Path.DirectorySeparatorChar)).Exists
    End Function

End Class
