Friend Class BrowseForFolder

    ''' <summary>
    ''' Reused across calls, so each later dialog opens at the last chosen folder.
    ''' </summary>
    Private bDialog As FolderBrowserDialog

    Public Sub New()
        bDialog = New FolderBrowserDialog()
    End Sub

    Public Function BrowseDialog(ByVal sTitle As String) As String
        dim sRet as string 

        With bDialog
            .Description = sTitle
            ' A cancelled dialog chose no folder; Nothing lets the caller keep its old one.
            If .ShowDialog() <> DialogResult.OK Then Return Nothing
            sRet = .SelectedPath

             ' Add the backslash only when missing, so drive roots like "C:\" don't get a
             ' second one.
             If Not (sRet.Substring(sRet.Length - 1, 1) = "\") Then
                sRet &= "\"
            End If
        End With

        BrowseDialog= sRet 

    End Function

End Class
