' Shows and edits the 128-byte record at the end of the file named by Functions.MP3FileName, along
' with its audio details. On load, GetTagInf reads the last 128 bytes, fills the boxes when they
' start with "TAG", and sets MP3File and HasTag, which Save and Remove then rely on. GetMP3Inf
' fills the labels. Save writes the boxes back as a record, either in place or after the end, and
' Remove rewrites the file without its last 128 bytes. Every file access uses file number 1,
' opened and closed within one method.
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmTag
	Inherits System.Windows.Forms.Form
	Dim MP3Length As Integer
	Dim MP3File As String
	Dim MP3Size As Integer
	''' <summary>
	''' Set only by GetTagInf; it decides whether Save overwrites or appends and whether Remove
	''' truncates.
	''' </summary>
	Dim HasTag As Boolean
    ''' <summary>
    ''' Each width matches the width of one field in the 128-byte record, so assigning a value pads
    ''' or cuts it to fit.
    ''' </summary>
    Dim locArtist As New VB6.FixedLengthString(30)
    Dim locTitle As New VB6.FixedLengthString(30)
    Dim locAlbum As New VB6.FixedLengthString(30)
    Dim locYear As New VB6.FixedLengthString(4)
    Dim locTrack As New VB6.FixedLengthString(9)
    Dim locComment As New VB6.FixedLengthString(30)
    Dim locGenre As New VB6.FixedLengthString(1)

    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" _
                                (ByVal lpstrCommand As String, _
                                 ByVal lpstrReturnString As String, _
                                 ByVal uReturnLength As Integer, _
                                 ByVal hwndCallback As Integer) As Integer

    Private Declare Function mciGetErrorString Lib "winmm.dll" Alias "mciGetErrorStringA" _
                                (ByVal dwError As Integer, _
                                 ByVal lpstrBuffer As String, _
                                 ByVal uLength As Integer) As Integer
    Public Class MemoryManagement
        Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal process As IntPtr, _
                                                                          ByVal minimumWorkingSetSize As Integer, _
                                                                          ByVal maximumWorkingSetSize As Integer) As Integer
        ''' <summary>
        ''' Forces a full collection and waits for finalizers, then on NT platforms passes -1 for
        ''' both sizes so Windows trims the process working set.
        ''' </summary>
        Public Shared Sub FlushMemory()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess.Handle, -1, -1)
            End If
        End Sub
    End Class

    Private Sub cmdRemove_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRemove.Click
        Dim Audio As String
        MP3Size = FileLen(MP3File)
        ' Only a file that ends in a tag is cut; the buffer length makes FileGet read everything
        ' except the last 128 bytes.
        If HasTag Then
            ' For a 5,000,128-byte file, the buffer holds 5,000,000 characters, so the FileGet at
            ' position 1 stops just before the tag.
            Audio = Space(MP3Size - 128)
            FileOpen(1, MP3File, OpenMode.Binary)
            FileGet(1, Audio, 1)
            FileClose(1)
            ' The file is deleted first because a binary FilePut does not shorten an existing
            ' file, so the old tag bytes would stay.
            Kill(MP3File)
            FileOpen(1, MP3File, OpenMode.Binary)
            FilePut(1, Audio, 1)
            FileClose(1)
        End If
        Close()
        MemoryManagement.FlushMemory()
        MsgBox("Tag Removed Successfully !!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "JalviTix 6.0")
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' The size is re-read from disk, so the write position comes from the current length and
        ' not the one seen at load.
        MP3Size = FileLen(MP3File)
        locTitle.Value = Title.Text
        locArtist.Value = Artist.Text
        locAlbum.Value = Album.Text
        locYear.Value = Year.Text
        locComment.Value = Comment.Text
        locTrack.Value = Track.Text

        FileOpen(1, MP3File, OpenMode.Binary)
        ' Fixed-length fields pad or cut each value to its width, so the record is always
        ' 3+30+30+30+4+30+1 = 128 bytes, written over the file's tag, or after its end when it
        ' has none.
        If Not HasTag Then MP3Size += 128
        ' For a 1,000-byte file with a tag, the record starts at 1000+1-128 = 873, the first of
        ' its last 128 bytes. Without a tag, the size becomes 1128 and the record starts at 1001,
        ' just past the end.
        FilePut(1, "TAG" & locTitle.Value & locArtist.Value & locAlbum.Value & locYear.Value & locComment.Value & locGenre.Value, MP3Size + 1 - 128)
        FileClose(1)
        MemoryManagement.FlushMemory()
        Close()
    End Sub

    Private Sub frmTag_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            GetTagInf()
            GetMP3Inf()
            MemoryManagement.FlushMemory()
        Catch ex As Exception
            ' Closes file number 1 in case GetTagInf failed while it was open, then closes the
            ' form.
            FileClose(1)
            Close()
            MsgBox("JalviTix 6.0 can't open this file because its being used by another application !!", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "JalviTix 6.0")
        End Try
    End Sub

    Private Sub GetMP3Inf()
        Dim info As Functions.MP3Info

        ' Reads the same file that GetTagInf used.
        Functions.getMP3Info(Functions.MP3FileName, info)
        labSize.Text = "Size ::  " & info.SIZE
        labLength.Text = "Length ::  " & info.LENGTH
        labLayer.Text = "Layer ::  " & info.MPEG & " " & info.LAYER
        labBitRate.Text = "Bitrate ::  " & info.BITRATE
        labFreq.Text = "Frequency ::  " & info.FREQ
        labCopyright.Text = "Copyright ::  " & info.COPYRIGHT

    End Sub
    Private Sub GetTagInf()
        Dim TMP As New VB6.FixedLengthString(128)

        MP3File = Functions.MP3FileName
        MP3Size = FileLen(MP3File)

        FileOpen(1, MP3File, OpenMode.Binary)
        ' Starting at MP3Size - 127 reads the final 128 bytes; a 1,000-byte file is read from
        ' position 873.
        FileGet(1, TMP.Value, MP3Size - 127)

        ' The "<" format lowercases the marker, so "TAG", "Tag" and "tag" all count.
        If VB6.Format(Microsoft.VisualBasic.Left(TMP.Value, 3), "<") = "tag" Then
            ' Field offsets: title 4-33, artist 34-63, album 64-93, year 94-97, comment 98-127.
            ' Trim removes the space padding.
            Title.Text = Trim(Mid(TMP.Value, 4, 30))
            Artist.Text = Trim(Mid(TMP.Value, 34, 30))
            Album.Text = Trim(Mid(TMP.Value, 64, 30))
            Year.Text = Trim(Mid(TMP.Value, 94, 4))
            Comment.Text = Trim(Mid(TMP.Value, 98, 30))
            ' The genre byte has no box; it is kept so that Save writes it back.
            locGenre.Value = Mid(TMP.Value, 128, 1)
            HasTag = True
        End If
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Blanks the info labels so a reused instance does not show the previous file's details before
    ''' it loads again.
    ''' </summary>
    Private Sub frmTag_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        labSize.Text = " "
        labLength.Text = " "
        labLayer.Text = " "
        labBitRate.Text = " "
        labFreq.Text = " "
        labCopyright.Text = " "
        MemoryManagement.FlushMemory()
    End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmTag
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmTag
		Get
			' A new form is built when none exists or the last one was disposed. The flag is true
			' only while the constructor runs.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmTag()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
            m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
