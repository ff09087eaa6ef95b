''' <summary>
''' The program's main window: its buttons open the library, the settings, the playlist maker and
''' the tag editor's file chooser. The library empties this window's playlist through removeall
''' before it fills it again.
''' </summary>
Public Class JalviTix

    ''' <summary>
    ''' Empties the playlist; the library calls it before it fills the playlist again.
    ''' </summary>
    Public Sub removeall()
        playlist.Items.Clear()
    End Sub

    Private Sub btnlibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnlibrary.Click
        ' Each click creates a new window, so several library windows can be open together.
        Dim frmLibrary As New library
        frmLibrary.Show()
    End Sub

    Private Sub btnsettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsettings.Click
        Dim frmSettings As New settings
        frmSettings.Show()
    End Sub

    Private Sub btnplaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnplaylist.Click
        Dim frmPlaylist As New frmMain
        frmPlaylist.Show()
    End Sub

    Private Sub btnid3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnid3.Click
        ' Unlike the other buttons, this one creates no window here but shows the one DefInstance
        ' returns.
        frmChoose.DefInstance.Show()
    End Sub

End Class
