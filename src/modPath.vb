''' <summary>
''' Splits backslash-separated paths and period-separated file names. GetPathFromPathAndName trims
''' the input and returns everything up to and including the last backslash, or nothing when there
''' is none; GetNameFromPath uses it and keeps the rest. GetExtensionFromFileName wraps the trimmed
''' name in "+" markers and finds the last period, accepting one to three characters after it; e.g.
''' "song.mp3" yields "mp3" and "song" through the ByRef argument. With a longer extension or a
''' leading period it returns an empty string, and with no period it returns nothing; in each case
''' the ByRef argument receives the input unchanged. AppPath gives the running assembly's folder
''' with a trailing backslash.
''' </summary>
Module modPath

    Public Function GetNameFromPath(ByVal sThePathAndName As String) As String
        Dim sName As String, sPath As String

        sName = Trim(sThePathAndName)
        sPath = GetPathFromPathAndName(sName)

        If InStr(sThePathAndName, sPath) > 0 Then
            sName = Mid(sName, Len(sPath) + 1)
        End If

        GetNameFromPath = sName
    End Function

    Public Function GetPathFromPathAndName( _
      ByVal sThePathAndName As String) As String
        Dim s As String, i As Integer, sPath As String

        s = Trim(sThePathAndName)
        If InStr(s, "\") = 0 Then Exit Function

        For i = Len(s) To 1 Step -1
            If Mid(s, i, 1) = "\" Then
                sPath = Mid(s, 1, i)
                GetPathFromPathAndName = sPath
                Exit Function
            End If
        Next i
    End Function

    Public Function GetExtensionFromFileName( _
      ByVal sTheFileAndExt As String, _
      ByRef sTheFile As String) As String
        Dim sEx As String, sTFE As String
        Dim i As Integer, iIndexPeriod As Integer
        Dim iLenOfTFE As Integer, iLenOfExt As Integer
        Dim s As String

        s = "+" & Trim(sTheFileAndExt) & "+"
        If InStr(sTheFileAndExt, ".") = 0 Then
            sTheFile = sTheFileAndExt
            Exit Function
        End If

        iLenOfTFE = Len(s)
        For i = iLenOfTFE To 1 Step -1
            If Mid(s, i, 1) = "." Then
                iIndexPeriod = i
                sTFE = Mid(s, i + 1)
                iLenOfExt = Len(sTFE)

                If iLenOfExt > 1 And iLenOfExt < 5 Then
                    sTFE = Mid(sTFE, 1, Len(sTFE) - 1)

                    sEx = Mid(s, 1, i - 1)
                    If Len(sEx) <= 1 Then GoTo NoExtension
                    sEx = Mid(s, 2, i - 2)

                    Exit For
                Else
                    GoTo NoExtension
                End If
            End If
        Next i

        sTheFile = sEx
        GetExtensionFromFileName = sTFE
        Exit Function
NoExtension:
        sTheFile = sTheFileAndExt
        GetExtensionFromFileName = ""
    End Function

    Public Function AppPath() As String
        Dim s As String

        s = System.Reflection.Assembly.GetExecutingAssembly.Location

        s = GetPathFromPathAndName(s)
        s = AddBackslash(s)

        AppPath = s
    End Function
End Module
