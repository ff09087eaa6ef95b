Imports System.Xml

Public Class LibraryTests

    ' The library's file as the code names it; under Mono it lies below the working folder.
    Private Const ListFile As String = "C:\Program Files\JalviTix\Playlist\JalviTixList.xml"

    Private Shared Function FilesInList() As String()
        Dim doc As New XmlDocument()
        doc.Load(ListFile)
        ' The "//@File" expression takes the File attribute of every element at any depth, in
        ' document order, so the order of the list is kept.
        Return doc.SelectNodes("//@File").Cast(Of XmlNode)().Select(Function(a) a.Value).ToArray()
    End Function

    ''' <summary>
    ''' Showing the window is what makes it read the list file, as each test checks straight after
    ''' this call.
    ''' </summary>
    Private Shared Function OpenLibrary() As library
        Dim frm As New library
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub SaveWritesTheListFillsTheMainPlaylistAndComesBack()
        Dim dropped As String = Path.Combine(NewFolder(), "c.mp3")
        File.WriteAllText(dropped, "x")
        Dim songs() As String = {"/music/a.mp3", "/music/b.mp3", dropped}
        Dim main As JalviTix = MainWindow()
        main.Show()
        main.playlist.Items.Add("old")
        Try
            Dim lib1 As library = OpenLibrary()
            lib1.ListBox1.Items.Clear()
            lib1.ListBox1.Items.AddRange({songs(0), songs(1)})
            ' The drop goes through the protected OnDragDrop with one real file. The test expects
            ' it to be added after the two entries already there.
            Raise(lib1.ListBox1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {dropped}), 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
            ' Save is expected to close the window, to write all three entries to the file, and to
            ' replace "old" in the main playlist with them.
            lib1.btnsave.PerformClick()
            Assert.True(lib1.IsDisposed)
            Assert.Equal(songs, FilesInList())
            Assert.Equal(songs, main.playlist.Items.Cast(Of String)())
            ' A second window reads the written file back in the same order.
            Using lib2 As library = OpenLibrary()
                Assert.Equal(songs, lib2.ListBox1.Items.Cast(Of String)())
            End Using
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AMissingOrMalformedListIsReplacedByAnEmptyOne()
        ' The folder named C: below the working folder holds the whole list path, so deleting it
        ' leaves the next window with no list file at all.
        If Directory.Exists("C:") Then Directory.Delete("C:", True)
        Using frm As library = OpenLibrary()
            Assert.Empty(frm.ListBox1.Items)
            Assert.Empty(FilesInList())
        End Using
        ' Entries read before the fault stay in the list.
        File.WriteAllText(ListFile, "<JalviTixList><MP3 File=""/music/a.mp3"" /><MP3 File=")
        ' The file is cut off inside an attribute. The window keeps the entry read before the
        ' fault, and the file on disk is replaced by an empty list.
        Using frm As library = OpenLibrary()
            Assert.Equal({"/music/a.mp3"}, frm.ListBox1.Items.Cast(Of String)())
            Assert.Empty(FilesInList())
        End Using
    End Sub

    <Fact>
    Public Sub ASaveThatCannotWriteTheListTellsTheUser()
        ' The box watcher is made before the window, so the error box that Save raises gets
        ' answered.
        Using boxes As New MessageBoxes, frm As library = OpenLibrary()
            frm.ListBox1.Items.Add("/music/a.mp3")
            ' Held by another program: no write can open it.
            Using held As New FileStream(ListFile, FileMode.Open, FileAccess.Read, FileShare.None)
                ' The FileShare.None read handle makes the write fail while Save runs.
                frm.btnsave.PerformClick()
            End Using
            Assert.Equal({"JalviTix 6.0 can't save the library !!"}, boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub RemoveTakesOutTheSelectedEntry()
        Using frm As library = OpenLibrary()
            frm.ListBox1.Items.Clear()
            frm.ListBox1.Items.AddRange({"/music/a.mp3", "/music/b.mp3", "/music/c.mp3"})
            frm.ListBox1.SelectedIndex = 1
            frm.btnremove.PerformClick()
            Assert.Equal({"/music/a.mp3", "/music/c.mp3"}, frm.ListBox1.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyLibraryEmptiesTheMainPlaylist()
        Dim main As JalviTix = MainWindow()
        main.Show()
        Try
            main.playlist.Items.Add("/music/a.mp3")
            Using frm As library = OpenLibrary()
                frm.ListBox1.Items.Add("/music/b.mp3")
                ' The main playlist follows the library only once this thread's messages have run,
                ' so the test pumps for 700 ms before each check.
                Pump(700)
                Assert.Single(main.playlist.Items)
                ' With nothing left in the library, the main playlist is expected to be emptied,
                ' with nothing added after it.
                frm.ListBox1.Items.Clear()
                Pump(700)
                Assert.Empty(main.playlist.Items)
            End Using
        Finally
            main.Close()
        End Try
    End Sub

End Class
