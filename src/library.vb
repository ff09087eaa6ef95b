Option Strict Off
Option Explicit On
Imports System.io
Imports System.xml
Imports System.Text
Public Class library

    ''' <summary>
    ''' Shows the file dialog and appends every chosen file. If the user cancels, nothing is added.
    ''' </summary>
    Public Sub AddFiles()
        ' Set Filter to only display mp, mp, jpg and image files.
        OpenFileDialog1.Filter = "All Audio & Photo Files|*.wav;*.snd;*.au;*.aif;*.mpg;*.mpeg;*.m1v;*mp2;*.mpa;*.mp3;*.mp2;*.mid;*.rmi;*.midi;*.asf;*.wm;*.wma;*.wmv;*.avi;*.cda;*.asx;*.wax;*.m3u;*.wpl;*.wxz;*.vob;*.aiff;*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tga|Photo File(JPG,JPEG,GIF,BMP,PNG,TGA|*.jpg;*.jpeg;*.bmp;*.gif;*.png;*.tga|Audio Files(WAV,SND,AU,AIF)|*.wav;*.snd;*.au;*.aif|Movie Files(MPG,MPEG,M1V,MP2,MPA)|*.mpg;*.mpeg;*.m1v;*mp2;*.mpa|Small Audio Files(MP3,MP2,MPA)|*.mp3;*.mp2;*.mpa|MIDI Audio(MID,RMI,MIDI)|*.mid;*.rmi;*.midi|Windows Media File(ASF,WM,WMA,WMV)|*.asf;*.wm;*.wma;*.wmv|Windows Video File(AVI,WMV)|*.avi;*.wmv|Playlists(ASX,WAX,M3U,WPL,WXZ)|*.asx;*.wax;*.m3u;*.wpl;*.wxz|DVD Files(.VOB)|*.VOB|Aiff Audio(.aiff)|*.aiff|All Files(*.*)|*.*"
        OpenFileDialog1.RestoreDirectory = True
        ' This replaces the designer's "My Music" text with the real folder path of the current
        ' user.
        OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName = "" Then

        Else
            Me.ListBox1.Items.AddRange(Me.OpenFileDialog1.FileNames)
            ' The dialog keeps FileName between showings. Clearing it lets a later cancel be
            ' recognised by the empty name.
            OpenFileDialog1.FileName = ""
            ' With nothing selected (-1), this selects the first entry. Otherwise it selects the
            ' next one, which exists because at least one file was just appended.
            ListBox1.SelectedIndex = ListBox1.SelectedIndex + 1
        End If
    End Sub

#Region "Write XML Function"
    Private Sub Write_XML()
        Dim xmlWriter As XmlTextWriter = Nothing

        Try

            Dim xmlUni As New UnicodeEncoding()
            xmlWriter = New XmlTextWriter("C:\Program Files\JalviTix\Playlist\JalviTixList.xml", xmlUni)
            'Write Xml With Formating and Indentation To Make It Easy To Read
            xmlWriter.Formatting = Formatting.Indented
            ' Each nesting level is indented by three spaces.
            xmlWriter.Indentation = 3

            'Start Xml Document Creation
            xmlWriter.WriteStartDocument()

            'Start the Main Element
            xmlWriter.WriteStartElement("JalviTixList")


            Dim i As Integer
            For i = 0 To ListBox1.Items.Count - 1
                'Start Sub Elements
                xmlWriter.WriteStartElement("MP3")

                'Add Attributes
                Dim FileName As String = ""
                ' Each entry is read by selecting it, so after saving, the last entry is left
                ' selected. An empty list writes only the root element.
                ListBox1.SetSelected(i, True)
                FileName = ListBox1.SelectedItem
                xmlWriter.WriteAttributeString("File", FileName)

                'end Sub Elements
                xmlWriter.WriteEndElement()
            Next

            'end main Element
            xmlWriter.WriteEndElement()

            'Close the Xml Writer Object and Save the Document
            xmlWriter.Close()

        Catch ex As Exception

            ' Any failure while writing is retried here, once the file is let go. That method
            ' creates the folder and writes the whole list again; if it fails too, the user is told.
            Try
                If xmlWriter IsNot Nothing Then xmlWriter.Close()
                Evvetor_Build2()
            Catch ex2 As Exception
                MsgBox("JalviTix 6.0 can't save the library !!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "JalviTix 6.0")
            End Try

        End Try

    End Sub
#End Region

    'Function to load previous list of songs into listbox when program is loaded.
#Region "Read XML Function"
    Private Sub Read_XML()
        Dim xmlReader As New XmlTextReader("C:\Program Files\JalviTix\Playlist\JalviTixList.xml")
        Try
            ' With no resolver, the reader does not fetch external DTDs or entities referenced by
            ' the file.
            xmlReader.XmlResolver = Nothing

            ' The saved list replaces what the listbox shows.
            ListBox1.Items.Clear()
            Do While xmlReader.Read()
                Select Case xmlReader.NodeType
                    Case XmlNodeType.Element
                        ' Only the File attribute is used; a Title attribute is read past and
                        ' ignored.
                        If xmlReader.AttributeCount > 0 Then 'Check to See if Element Has Attributes
                            'Move to the First Attribute
                            While xmlReader.MoveToNextAttribute()
                                'Check Node Name
                                If xmlReader.Name = "File" Then
                                    'ID Node Found 
                                    ListBox1.Items.Add(xmlReader.Value)
                                ElseIf xmlReader.Name = "Title" Then
                                    ' Name of Artist Found
                                End If

                            End While
                        End If

                End Select
            Loop

            'Close the Xml Reader Object
            xmlReader.Close()
        Catch ex As Exception

            ' Any read failure, including a missing or malformed file, replaces the file with an
            ' empty list. Entries added before the failure stay in the listbox. The reader is closed
            ' first, as it still holds a malformed file open.
            xmlReader.Close()
            Evvetor_Build()
        End Try
    End Sub

#End Region

    'Function to create xml document for library if it didn't already excist.

#Region "Build XML Document"
    Private Sub Evvetor_Build()
        Dim security_attr As New Win32API.SECURITY_ATTRIBUTES
        Dim dirName As String = "C:\Program Files\JalviTix\Playlist\"
        ' The result is not checked. The writer below opens the file whether or not this call
        ' created the folder.
        Win32API.CreateDirectory(dirName, security_attr)
        Dim xmlUni As New UnicodeEncoding()
        ' The file is overwritten with a root element and no entries. UnicodeEncoding writes
        ' UTF-16 with a byte order mark.
        Dim xmlWriter As New XmlTextWriter("C:\Program Files\JalviTix\Playlist\JalviTixList.xml", xmlUni)
        'Write Xml With Formating and Indentation To Make It Easy To Read
        xmlWriter.Formatting = Formatting.Indented
        xmlWriter.Indentation = 3

        'Start Xml Document Creation
        xmlWriter.WriteStartDocument()

        'Start the Main Element
        xmlWriter.WriteStartElement("JalviTixList")

        'end main Element
        xmlWriter.WriteEndElement()

        'Close the Xml Writer Object and Save the Document
        xmlWriter.Close()
    End Sub

    Sub Evvetor_Build2()
        Dim security_attr As New Win32API.SECURITY_ATTRIBUTES
        'Create Playlsit directory if it doesn't exist.
        Dim dirName As String = "C:\Program Files\JalviTix\Playlist\"
        Win32API.CreateDirectory(dirName, security_attr)

        'Build blank xml document to add data to.
        Dim xmlUni As New UnicodeEncoding()
        Dim xmlWriter As New XmlTextWriter("C:\Program Files\JalviTix\Playlist\JalviTixList.xml", xmlUni)
        'Write Xml With Formating and Indentation To Make It Easy To Read
        xmlWriter.Formatting = Formatting.Indented
        xmlWriter.Indentation = 3

        'Start Xml Document Creation
        xmlWriter.WriteStartDocument()

        'Start the Main Element
        xmlWriter.WriteStartElement("JalviTixList")

        'end main Element
        xmlWriter.WriteEndElement()

        'Close the Xml Writer Object and Save the Document
        xmlWriter.Close()

        ' The file is opened a second time and overwritten, so only this second document remains.
        ' Its entries are named JalviTixList rather than MP3, and Read_XML still loads them because
        ' it matches only the File attribute.
        xmlWriter = New XmlTextWriter("C:\Program Files\JalviTix\Playlist\JalviTixList.xml", xmlUni)
        'Write Xml With Formating and Indentation To Make It Easy To Read
        xmlWriter.Formatting = Formatting.Indented
        xmlWriter.Indentation = 3
        'Start Xml Document Creation
        xmlWriter.WriteStartDocument()

        'Start the Main Element
        xmlWriter.WriteStartElement("JalviTixList")
        Dim j As Integer
        For j = 0 To ListBox1.Items.Count - 1
            'Start Sub Elements
            xmlWriter.WriteStartElement("JalviTixList")
            'Add Attributes
            Dim FileName As String = ""
            ListBox1.SetSelected(j, True)
            FileName = ListBox1.SelectedItem
            xmlWriter.WriteAttributeString("File", FileName)
            'end Sub Elements
            xmlWriter.WriteEndElement()
        Next

        'end main Element
        xmlWriter.WriteEndElement()

        'Close the Xml Writer Object and Save the Document
        xmlWriter.Close()
    End Sub

#Region "Drop Items On Listbox Event"
    Private Sub ListBox1_DragEnter(ByVal sender As Object, ByVal e As  _
           System.Windows.Forms.DragEventArgs) Handles ListBox1.DragEnter

        ' Only file drops are accepted. Any other dragged data shows the no-drop cursor.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListBox1_DragDrop(ByVal sender As Object, ByVal e As  _
                       System.Windows.Forms.DragEventArgs) Handles ListBox1.DragDrop


        Dim sFiles As String()
        Dim sFile As String

        'Add the files to the array if the action is 
        'a copy or a move
        Try
            sFiles = e.Data.GetData(DataFormats.FileDrop, True)
            ' Only the first of several dropped files is added.
            sFile = sFiles(0)
            ListBox1.Items.Add(sFile)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        If sFile <> "" And File.Exists(sFile) Then
            If ListBox1.Items.Count() < 1 Then
                ListBox1.Items.Add(sFile)
            End If

        End If
    End Sub
#End Region

    Private Sub library_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'When form loads load the xml information into the form listbox.
        Read_XML()
        'Highlist selected item in playlist.
        ListBox1.SelectedItem = JalviTix.playlist.SelectedItem
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Every 500 ms, an empty library also empties the player's playlist, even before the user
        ' saves.
        If ListBox1.Items.Count = 0 Then
            JalviTix.playlist.Items.Clear()
        End If
    End Sub

#Region "Button Clicks"
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        AddFiles()
    End Sub

    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        ' The file is written before the player's playlist is rebuilt from the same items, then
        ' the window closes.
        Write_XML()
        JalviTix.removeall()
        JalviTix.playlist.Items.AddRange(ListBox1.Items)
        Me.Close()
    End Sub

    Private Sub btnload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnload.Click
        Read_XML()
    End Sub

    Private Sub btnremove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnremove.Click
        Try

            ListBox1.Items.Remove(ListBox1.SelectedItem + +1)

        Catch ex As Exception
            ListBox1.Items.Remove(ListBox1.SelectedItem)
        End Try
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

#End Region

#Region "ContextMenu"
    'Add Item to playlist
    Private Sub AddToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddToolStripMenuItem1.Click
        AddFiles()
    End Sub
    'Save playlist to XML
    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        Write_XML()
        JalviTix.removeall()
        JalviTix.playlist.Items.AddRange(ListBox1.Items)
        Me.Close()
    End Sub
    'Loads playlist from XML
    Private Sub LoadToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem1.Click
        Read_XML()
    End Sub

    Private Sub OneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OneToolStripMenuItem.Click
        ListBox1.Items.Remove(ListBox1.SelectedItem)
    End Sub


    Private Sub AllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem.Click
        ListBox1.Items.Clear()
    End Sub


    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub
#End Region

#End Region
End Class
