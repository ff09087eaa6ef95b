''' <summary>
''' Builds small MP3 files from a frame header and an optional 128-byte ID3v1 tag at the end, then
''' checks the tag editor and the header reader against them. Chooser opens the editor's file list
''' on a folder, and WhenShown acts inside each modal tag dialog that a double-click or MenuItem1
''' opens. MessageBoxes records the boxes raised along the way. Info joins getMP3Info's results into
''' one string in a fixed order, so each header case is a single comparison.
''' </summary>
Public Class TagTests

    Private Shared ReadOnly Header128 As Byte() = {&HFF, &HFB, &H90, &H44}

    ''' <summary>
    ''' A file of size bytes holding header at offset; with a title it ends in an ID3v1 tag of that
    ''' title, artist "Artist", album "Album", year "2004" and comment "Note".
    ''' </summary>
    Private Shared Function Mp3(ByVal folder As String, ByVal name As String, ByVal header() As Byte, ByVal size As Integer, Optional ByVal title As String = Nothing, Optional ByVal offset As Integer = 0) As String
        ' The array holds size bytes, all zero, so a file with no title has no tag and only zeros
        ' around the header.
        Dim data(size - 1) As Byte
        ' The offset plus the header's length must fit within size.
        header.CopyTo(data, offset)
        If title IsNot Nothing Then
            ' Tag gives 127 characters and the genre character makes 128, written over the last
            ' 128 bytes of the file.
            Text.Encoding.ASCII.GetBytes(Tag(title) & Chr(12)).CopyTo(data, size - 128)
        End If
        Dim file As String = Path.Combine(folder, name)
        IO.File.WriteAllBytes(file, data)
        Return file
    End Function

    ''' <summary>
    ''' The first 127 bytes of the tag, up to the genre.
    ''' </summary>
    Private Shared Function Tag(ByVal title As String) As String
        ' The parts add up to 3 + 30 + 30 + 30 + 4 + 30 = 127 characters.
        Return "TAG" & title.PadRight(30) & "Artist".PadRight(30) & "Album".PadRight(30) & "2004" & "Note".PadRight(30)
    End Function

    Private Shared Function Info(ByVal file As String) As String
        Dim facts As New Functions.MP3Info
        Functions.getMP3Info(file, facts)
        ' Some fields begin with a space of their own, which is why the expected strings read "|
        ' No" and "| None".
        Return String.Join("|", facts.MPEG, facts.LAYER, facts.BITRATE, facts.FREQ, facts.LENGTH, facts.CRC, facts.COPYRIGHT, facts.ORIGINAL, facts.EMPHASIS, facts.CHANNELS, facts.SIZE)
    End Function

    ''' <summary>
    ''' The ID3 editor's file list on folder, the first file selected.
    ''' </summary>
    Private Shared Function Chooser(ByVal folder As String) As frmChoose
        Dim frm As frmChoose = frmChoose.DefInstance
        frm.Show()
        ' The file list fileMP3 is expected to follow the folder list, as the first test's check
        ' of its items shows.
        frm.dirMP3.Path = folder
        frm.fileMP3.SelectedIndex = 0
        Return frm
    End Function

    <Fact>
    Public Sub EditorShowsSavesAndRemovesEachFilesOwnTag()
        Dim folder As String = NewFolder()
        Dim first As String = Mp3(folder, "one.mp3", Header128, 4000, "First")
        Dim second As String = Mp3(folder, "two.mp3", Header128, 4000, "Second")
        ' The second file's bytes are kept so that removing its tag can be checked against the
        ' untouched audio.
        Dim secondBytes() As Byte = File.ReadAllBytes(second)
        Dim shown As New List(Of String)
        Using boxes As New MessageBoxes, files As frmChoose = Chooser(folder)
            Assert.Equal({"one.mp3", "two.mp3"}, files.fileMP3.Items.Cast(Of String)())
            ' Save must close the editor, since the double-click below does not return until the
            ' dialog is gone.
            WhenShown(Of frmTag)(Sub(frm)
                                     shown.Add(String.Join("|", frm.Title.Text, frm.Artist.Text, frm.Album.Text, frm.Year.Text, frm.Comment.Text, frm.labBitRate.Text, frm.labFreq.Text))
                                     frm.Title.Text = "Edited"
                                     frm.cmdSave.PerformClick()
                                 End Sub)
            ' The double-click opens the editor on one.mp3, the item Chooser selected.
            Raise(files.fileMP3, "OnDoubleClick", EventArgs.Empty)

            files.fileMP3.SelectedIndex = 1
            ' The second file is opened twice through the menu: the first pass removes its tag,
            ' and the second only reads the result and closes.
            For Each action As Action(Of frmTag) In {Sub(frm As frmTag) frm.cmdRemove.PerformClick(), Sub(frm As frmTag) frm.Close()}
                WhenShown(Of frmTag)(Sub(frm)
                                         ' The parts are joined with no separator, so a file with
                                         ' no tag gives "".
                                         shown.Add(frm.Title.Text & frm.Artist.Text & frm.Album.Text & frm.Year.Text & frm.Comment.Text)
                                         action(frm)
                                     End Sub)
                files.MenuItem1.PerformClick()
            Next

            ' The second file is shown with its own tag, and with none once that is removed.
            Assert.Equal({"First|Artist|Album|2004|Note|Bitrate ::  128Kbit|Frequency ::  44100 Hz", "SecondArtistAlbum2004Note", ""}, shown)
            Dim saved() As Byte = File.ReadAllBytes(first)
            ' The length stays 4000, so saving overwrote the existing tag in place instead of
            ' appending a new one.
            Assert.Equal(4000, saved.Length)
            ' The genre byte is written back as it was.
            Assert.Equal(Tag("Edited") & Chr(12), Text.Encoding.ASCII.GetString(saved, 4000 - 128, 128))
            ' Removing the tag leaves exactly the first 3872 bytes, 4000 less 128.
            Assert.Equal(secondBytes.Take(4000 - 128), File.ReadAllBytes(second))
            ' Only the removal raised a message; saving raised none.
            Assert.Equal({"Tag Removed Successfully !!"}, boxes.Texts)

            ' The second menu item is expected to empty the file list.
            files.MenuItem2.PerformClick()
            Assert.Empty(files.fileMP3.Items)
        End Using
    End Sub

    <Fact>
    Public Sub AFileWithoutATagLosesNoAudioOnRemoveAndGetsTheTagAppendedOnSave()
        Dim file As String = Mp3(NewFolder(), "plain.mp3", Header128, 4000)
        Dim audio() As Byte = IO.File.ReadAllBytes(file)
        Using boxes As New MessageBoxes, files As frmChoose = Chooser(Path.GetDirectoryName(file))
            ' Remove runs first on a file with no tag, and Save runs after it.
            For Each action As Action(Of frmTag) In {Sub(frm As frmTag) frm.cmdRemove.PerformClick(),
                                                     Sub(frm As frmTag)
                                                         frm.Title.Text = "Plain"
                                                         frm.cmdSave.PerformClick()
                                                     End Sub}
                WhenShown(Of frmTag)(action)
                files.MenuItem1.PerformClick()
            Next
        End Using
        Dim saved() As Byte = IO.File.ReadAllBytes(file)
        ' The size 4128 is 4000 plus a newly appended 128-byte tag.
        Assert.Equal(4128, saved.Length)
        ' The earlier Remove cut none of the audio.
        Assert.Equal(audio, saved.Take(4000))
        ' The 33 characters are the "TAG" marker plus the 30-character title.
        Assert.Equal("TAG" & "Plain".PadRight(30), Text.Encoding.ASCII.GetString(saved, 4000, 33))
    End Sub

    <Fact>
    Public Sub EditorShowsItsMessageForAFileItCannotReadThenOpensTheNext()
        Dim folder As String = NewFolder()
        ' The a-, b- and c- prefixes fix the sorted list order, so indices 0, 1 and 2 reach these
        ' three files.
        Dim gone As String = Mp3(folder, "a-gone.mp3", Header128, 4000)
        ' At 10 bytes, this file is shorter than a 128-byte tag.
        Mp3(folder, "b-tiny.mp3", Header128, 10)
        Mp3(folder, "c-good.mp3", Header128, 4000, "Good")
        Dim shown As String = Nothing
        Using boxes As New MessageBoxes, files As frmChoose = Chooser(folder)
            ' The file is deleted after the list was filled, so it is still listed.
            File.Delete(gone)
            ' The dialog closes itself from its Load, for a missing file and for one shorter
            ' than a tag.
            files.MenuItem1.PerformClick()
            files.fileMP3.SelectedIndex = 1
            files.MenuItem1.PerformClick()
            ' Exactly two messages were raised, one for each unreadable file.
            Assert.Equal(2, boxes.Texts.Length)
            Assert.All(boxes.Texts, Sub(text) Assert.Contains("can't open this file", text))

            files.fileMP3.SelectedIndex = 2
            WhenShown(Of frmTag)(Sub(frm)
                                     shown = frm.Title.Text & "|" & frm.labBitRate.Text
                                     frm.Close()
                                 End Sub)
            files.MenuItem1.PerformClick()
            ' The good file still opens after both failures, with its title and its bitrate.
            Assert.Equal("Good|Bitrate ::  128Kbit", shown)
        End Using
    End Sub

    <Fact>
    Public Sub HeaderGivesVersionLayerBitrateFrequencyAndFlags()
        Dim folder As String = NewFolder()
        ' Found after other bytes; MPEG 1 bitrate index 9, length from size and bitrate.
        Assert.Equal("MPEG 1.0|layer 3|128Kbit|44100 Hz|1 seconds|No| No| Yes| None| Joint Stereo|16000 bytes", Info(Mp3(folder, "a.mp3", Header128, 16000, offset:=10)))
        Assert.Equal("MPEG 1.0|layer 3|32Kbit|44100 Hz|4 seconds|No| No| No| None| Stereo|16000 bytes", Info(Mp3(folder, "b.mp3", {&HFF, &HFB, &H10, &H0}, 16000)))
        Assert.Equal("MPEG 1.0|layer 2|320Kbit|32000 Hz|0 seconds|Yes| Yes| Yes| CITT j. 17| Mono|16000 bytes", Info(Mp3(folder, "c.mp3", {&HFF, &HFC, &HE8, &HCF}, 16000)))
        Assert.Equal("MPEG 1.0|layer 1|192Kbit|44100 Hz|0 seconds|Yes| No| No| invalid| 2 Channel|16000 bytes", Info(Mp3(folder, "d.mp3", {&HFF, &HFE, &HB2, &H82}, 16000)))
        Assert.Equal("MPEG 2.0|layer 3|64Kbit|24000 Hz|2 seconds|No| No| No| 50/15 microsec| Stereo|16000 bytes", Info(Mp3(folder, "e.mp3", {&HFF, &HF3, &H84, &H1}, 16000)))
        Assert.Equal("MPEG 2.0|layer 2|40Kbit|24000 Hz|3 seconds|No| No| No| None| Stereo|16000 bytes", Info(Mp3(folder, "f.mp3", {&HFF, &HF5, &H54, &H0}, 16000)))
    End Sub

    <Fact>
    Public Sub XingHeaderGivesTheVariableBitrateAndLength()
        Dim header(47) As Byte
        Header128.CopyTo(header, 0)
        Text.Encoding.ASCII.GetBytes("Xing").CopyTo(header, 36)
        ' 1000 frames, as three big-endian bytes.
        header(46) = 3
        ' The frame count comes to 3 × 256 + 232 = 1000.
        header(47) = 232
        Dim file As String = Mp3(NewFolder(), "vbr.mp3", header, 25000)
        ' The expected values agree with each other: 25000 bytes × 8 / 25 seconds = 8000 bits per
        ' second, that is 8 Kbit.
        Assert.Equal("MPEG 1.0|layer 3|8 Kbit (VBR)|44100 Hz|25 seconds|No| No| Yes| None| Joint Stereo|25000 bytes", Info(file))
    End Sub

End Class
