''' <summary>
''' Drives the playlist maker the way a user does. Start writes FullPlaylist in the chosen format
''' from the MP3 folder's .mp3 files, and a second click while a run is going asks to cancel it. The
''' message boxes it raises are answered and recorded by MessageBoxes. WritePL and FilterArtists are
''' also called directly, checking each output format and case-insensitive matching of the artist
''' prefix. The last test shows that the folders and format typed in one window reappear in the next
''' until Reset clears them.
''' </summary>
Public Class PlaylistTests

    ''' <summary>
    ''' A folder of three .mp3 files, two by one artist in two cases, and one other file.
    ''' </summary>
    Private Shared Function Mp3Folder() As String
        Dim folder As String = NewFolder()
        ' The file notes.txt has to be skipped. The two Abba names, which differ only in case,
        ' test the case-insensitive artist match.
        For Each name As String In {"Abba - SOS.mp3", "abba - Waterloo.mp3", "Queen - One.mp3", "notes.txt"}
            File.WriteAllText(Path.Combine(folder, name), "x")
        Next
        Return folder
    End Function

    <Fact>
    Public Sub StartWritesEveryMp3OfTheFolderIntoFullPlaylist()
        Dim mp3 As String = Mp3Folder(), pl As String = NewFolder()
        Using boxes As New MessageBoxes, frm As New frmMain
            frm.Show()
            ' As BrowseForFolder gives them: with a backslash at the end.
            frm.txtFolderMP3.Text = mp3 & "\"
            frm.txtFolderPL.Text = pl & "\"
            ' The PLType values serve as the combo's indices, so the enum's order must match the
            ' combo's items.
            frm.cmbFormat.SelectedIndex = frmMain.PLType.pM3U
            frm.cmdStart.PerformClick()
            ' After a finished run the button reads Reset, and a second click at the check below
            ' returns it to Start.
            Assert.Equal("Reset", frm.cmdStart.Text)
            Assert.Equal({"Process Complete !!"}, boxes.Texts)
            Dim expected = {"Abba - SOS.mp3", "Queen - One.mp3", "abba - Waterloo.mp3"}.Select(Function(n) Path.Combine(mp3, n))
            ' Ordinal order puts upper case first ('Q' is 81, 'a' is 97), so "Queen" sorts before
            ' "abba" whatever order the file has.
            Assert.Equal(expected, File.ReadAllLines(Path.Combine(pl, "FullPlaylist.m3u")).OrderBy(Function(l) l, StringComparer.Ordinal))
            frm.cmdStart.PerformClick()
            Assert.Equal("Start", frm.cmdStart.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StopAbortsTheRunAndTheButtonGoesToReset()
        Dim mp3 As String = NewFolder(), pl As String = NewFolder()
        ' Enough files that the run is still going when Stop is pressed, made by the shell since
        ' Mono's path mapping makes creating them one by one slow.
        Dim touch As New ProcessStartInfo("bash", "-c ""cd '" & mp3 & "' && touch 'Artist '{1..10000}' - Song.mp3'""") With {.UseShellExecute = False}
        Process.Start(touch).WaitForExit()
        Using boxes As New MessageBoxes, frm As New frmMain
            frm.Show()
            frm.txtFolderMP3.Text = mp3 & "\"
            frm.txtFolderPL.Text = pl & "\"
            ' The timer's tick can only run while the run itself lets messages through. The second
            ' click therefore lands mid-run, acts as Stop, and its "Cancel the process?" box is
            ' answered OK.
            WhenShown(Of frmMain)(Sub(shown) shown.cmdStart.PerformClick())
            frm.cmdStart.PerformClick()
            Assert.Equal("Reset", frm.cmdStart.Text)
            Assert.StartsWith("Cancel the process?", boxes.Texts.Single())
            ' A cancelled run leaves no playlist file behind.
            Assert.Empty(Directory.GetFiles(pl))
        End Using
    End Sub

    <Fact>
    Public Sub StartShowsTheErrorForAMissingFolderAndDoesNothingForAnEmptyBox()
        Dim pl As String = NewFolder()
        Using boxes As New MessageBoxes, frm As New frmMain
            frm.Show()
            ' This subfolder is never created, so Start must report the source folder as not
            ' valid.
            frm.txtFolderMP3.Text = Path.Combine(pl, "missing") & "\"
            frm.txtFolderPL.Text = pl & "\"
            frm.cmdStart.PerformClick()
            Assert.Equal({"The MP3 'source folder' selected isn't valid !!"}, boxes.Texts)
            ' An empty box adds no second message and leaves the button on Start.
            frm.txtFolderMP3.Text = ""
            frm.cmdStart.PerformClick()
            Assert.Single(boxes.Texts)
            Assert.Equal("Start", frm.cmdStart.Text)
            Assert.Empty(Directory.GetFiles(pl))
        End Using
    End Sub

    <Fact>
    Public Sub WritePLWritesEachFormat()
        ' The ampersand checks that the HTML output keeps the text as given, as the assertions
        ' below expect.
        Dim songs() As String = {"C:\Music\Abba - SOS.mp3", "C:\Music\Simon & Garfunkel - Boxer.mp3"}
        Dim folder As String = NewFolder()
        Dim name As String = Path.Combine(folder, "List")
        Using frm As New frmMain
            For Each format As frmMain.PLType In [Enum].GetValues(GetType(frmMain.PLType))
                frm.WritePL(songs, name, format)
            Next
            ' The value -1 matches no format. The count of five files below means it writes
            ' nothing.
            frm.WritePL(songs, name & "None", CType(-1, frmMain.PLType))
        End Using
        Assert.Equal(5, Directory.GetFiles(folder).Length)
        For Each plain As String In {".m3u", ".azp", ".txt"}
            Assert.Equal(songs, File.ReadAllLines(name & plain))
        Next
        Dim html As String = File.ReadAllText(name & ".html")
        ' Each link is built from the path with its backslashes turned into forward slashes, and
        ' its text is the file name without the extension.
        Assert.Contains("<a href=""file://C:/Music/Abba - SOS.mp3"">Abba - SOS</a>", html)
        Assert.Contains("<a href=""file://C:/Music/Simon & Garfunkel - Boxer.mp3"">Simon & Garfunkel - Boxer</a>", html)
        Dim xml As New Xml.XmlDocument()
        ' The extension is upper case, and the test opens it under that exact name.
        xml.Load(name & ".XML")
        Assert.Equal("JalviTix Playlist", xml.SelectSingleNode("/playlist/title").InnerText)
        Assert.Equal(songs, xml.SelectNodes("/playlist/media/@src").Cast(Of Xml.XmlNode)().Select(Function(a) a.Value))
    End Sub

    <Fact>
    Public Sub FilterArtistsMatchesTheNamePrefixInAnyCase()
        Dim folder As String = Mp3Folder()
        Dim files() As FileInfo = New DirectoryInfo(folder).GetFiles("*.mp3")
        Using frm As New frmMain
            ' FilterArtists returns full paths, hence GetFileName. "ABBA -" matches both Abba
            ' files whatever their case.
            Assert.Equal({"Abba - SOS.mp3", "abba - Waterloo.mp3"}, frm.FilterArtists("ABBA -", files).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.OrdinalIgnoreCase))
            Assert.Equal({Path.Combine(folder, "Queen - One.mp3")}, frm.FilterArtists("queen", files))
            Assert.Empty(frm.FilterArtists("Zappa -", files))
            ' A prefix longer than every name matches nothing and raises no error.
            Assert.Empty(frm.FilterArtists("Queen - One.mp3, longer than any name", files))
            ' An empty prefix matches all three files.
            Assert.Equal(3, frm.FilterArtists("", files).Length)
        End Using
    End Sub

    <Fact>
    Public Sub FoldersAndFormatComeBackAfterClosingUntilReset()
        Dim mp3 As String = NewFolder() & "\", pl As String = NewFolder() & "\"
        Dim first As New frmMain
        first.Show()
        first.txtFolderMP3.Text = mp3
        first.txtFolderPL.Text = pl
        ' The index pTXT shows in the combo as ".TXT", as the second window's check expects.
        first.cmbFormat.SelectedIndex = frmMain.PLType.pTXT
        first.Close()
        Using second As New frmMain
            second.Show()
            Assert.Equal({mp3, pl, ".TXT"}, {second.txtFolderMP3.Text, second.txtFolderPL.Text, second.cmbFormat.Text})
            ' Reset clears both boxes, and the third window shows that the cleared values are what
            ' get kept.
            second.btnreset.PerformClick()
            Assert.Equal({"", ""}, {second.txtFolderMP3.Text, second.txtFolderPL.Text})
        End Using
        Using third As New frmMain
            third.Show()
            Assert.Equal({"", ""}, {third.txtFolderMP3.Text, third.txtFolderPL.Text})
        End Using
    End Sub

End Class
