' Generates playlist files from the MP3 files in one folder and writes them into a second folder,
' in a format chosen from a combo box. Start validates both folder boxes, then runs StartGen on a
' worker thread while the UI thread keeps pumping messages, so the same button can stop it.
' StartGen either puts every file into one list or groups files by the text before " - ", passing
' each group through FilterArtists and WritePL. The folder paths and format index are read from
' the registry on load and written back by Shutdown.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Threading
Public Class frmMain : Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when both boxes are non-empty and name existing folders; any other case
    ''' falls through to the Boolean default of False, with a message shown for each folder that
    ''' does not exist.
    ''' </summary>
    Public Function CheckFields() As Boolean
        Dim bMP3Valid As Boolean
        If txtFolderMP3.Text <> "" Then
            If Not System.IO.Directory.Exists(txtFolderMP3.Text) Then
                MessageBox.Show("The MP3 'source folder' selected isn't valid !!", "JalviTix Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                bMP3Valid = True
            End If
        End If
        Dim bPLValid As Boolean
        If txtFolderPL.Text <> "" Then
            If Not System.IO.Directory.Exists(txtFolderPL.Text) Then
                MessageBox.Show("The Playlist 'source folder' selected isn't valid !!", "JalviTix Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                bPLValid = True
            End If
        End If
        If bMP3Valid And bPLValid Then
            Return bMP3Valid And bPLValid
        End If
    End Function

    Private Sub lnkBrowseMP3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim bfd As New BrowseForFolder
        txtFolderMP3.Text = If(bfd.BrowseDialog("Select MP3 Folder"), txtFolderMP3.Text)
    End Sub

    Private Sub lnkBrowsePL_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Dim bfd As New BrowseForFolder
        txtFolderPL.Text = If(bfd.BrowseDialog("Select Playlist Folder"), txtFolderPL.Text)
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtFolderMP3.Text = GetSetting("EvvetorSoft", "JalviTix", "MP3SL")
        txtFolderPL.Text = GetSetting("EvvetorSoft", "JalviTix", "PlaylistSF")
        ' The "0" default makes a first run select the first format; the stored text must convert
        ' with CInt.
        cmbFormat.SelectedIndex = CInt(GetSetting("EvvetorSoft", "JalviTix", "FileF", "0"))
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MemoryManagement.FlushMemory()
        Me.Close()
        Me.Shutdown()
    End Sub

    ''' <summary>
    ''' Trims the process's memory: collects garbage, runs pending finalizers, then on NT-family
    ''' Windows passes -1 for both sizes to SetProcessWorkingSetSize, which asks the OS to trim the
    ''' working set.
    ''' </summary>
    Public Class MemoryManagement
        Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal process As IntPtr, ByVal minimumWorkingSetSize As Integer, ByVal maximumWorkingSetSize As Integer) As Integer

        Public Shared Sub FlushMemory()
            'force garbage collection
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
            If System.Environment.OSVersion.Platform = PlatformID.Win32NT Then
                SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess.Handle, -1, -1)
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Persists the two folder paths and the format index to the registry, under the same keys that
    ''' frmMain_Load reads.
    ''' </summary>
    Sub Shutdown()
        SaveSetting("EvvetorSoft", "JalviTix", "MP3SL", txtFolderMP3.Text)
        SaveSetting("EvvetorSoft", "JalviTix", "PlaylistSF", txtFolderPL.Text)
        SaveSetting("EvvetorSoft", "JalviTix", "FileF", cmbFormat.SelectedIndex.ToString)
    End Sub

    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        ' Static locals keep the thread and state across clicks, so one button cycles Start, Stop
        ' and Reset.
        Static t As Thread = New Threading.Thread(AddressOf StartGen)
        Static Flag As Integer '0 = reset, 1 = started, 2= stopped
        If Flag = 0 Then
            If CheckFields() Then
                Flag = 1
                cmdStart.Text = "Stop"
                t.Start()
                ' The DoEvents loop keeps the form responsive during generation, so a second click
                ' on this button re-enters this handler and reaches the Flag = 1 branch.
                Do While t.IsAlive
                    Application.DoEvents()
                    Application.DoEvents()
                Loop
                Flag = 2
                cmdStart.Text = "Reset"
            End If
        ElseIf Flag = 1 Then
            ' The worker is paused while the question is shown, and it is resumed in both branches
            ' so it is never left suspended.
            t.Suspend()
            If MessageBox.Show("Cancel the process? This is not recommended in the middle of generating playlists.", "Confirm Stop", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                t.Resume()
                t.Abort()
            Else
                t.Resume()
            End If
        ElseIf Flag = 2 Then
            Flag = 0
            cmdStart.Text = "Start"
            ' A finished Thread cannot be started again, so Reset builds a new one for the next
            ' Start.
            t = New Threading.Thread(AddressOf StartGen)
        End If
    End Sub

    Sub StartGen()
        Dim di As New DirectoryInfo(txtFolderMP3.Text)
        ' Get list of files filtering on bpi - may take long time
        Dim fi As FileInfo()
        fi = di.GetFiles("*.mp3")

        If chkAll.Checked Then
            Dim filteredArray() As String = FilterArtists("", fi)
            ' The playlist name is appended directly to the folder text, so the file lands inside
            ' the folder only if that text ends with a separator.
            WritePL(filteredArray, txtFolderPL.Text & "FullPlaylist", cmbFormat.SelectedIndex)
        Else
            For i As Integer = 0 To fi.GetUpperBound(0)
                Dim sTempStr As String
                sTempStr = fi(i).Name
                ' Files without " - " in their name are not put into any per-artist playlist.
                If Not sTempStr.IndexOf(" - ") = -1 Then
                    ' The prefix keeps the space and dash: for "Abba - Waterloo.mp3" IndexOf gives
                    ' 4, so the prefix is "Abba -".
                    sTempStr = sTempStr.Substring(0, sTempStr.IndexOf(" - ") + 2)
                    Dim filteredArray() As String = FilterArtists(sTempStr, fi)
                    ' The upper bound is the count minus one: with 3 matches it is 2, so a minimum
                    ' of 2 writes the list and a minimum of 3 does not.
                    If filteredArray.GetUpperBound(0) >= nudSongs.Value Then
                        ' Dropping the last two characters and trimming turns "Abba -" into the
                        ' file name "Abba".
                        WritePL(filteredArray, txtFolderPL.Text & sTempStr.Substring(0, sTempStr.Length - 2).Trim, cmbFormat.SelectedIndex)
                    End If

                    ' The current file always matches its own prefix, so the bound is at least 0;
                    ' adding it skips the rest of the group, which assumes matching files sit next
                    ' to each other in the array.
                    i += filteredArray.GetUpperBound(0)
                End If
            Next
        End If

        MessageBox.Show("Process Complete !!", "JalviTix 6.0", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' The combo's SelectedIndex is passed straight in as this type, so the item order in cmbFormat
    ''' must match these values.
    ''' </summary>
    Public Enum PLType
        pM3U = 0
        pAZP = 1
        pHTML = 2
        pTXT = 3
        pXML = 4
    End Enum

    ''' <summary>
    ''' Matches names case-insensitively by prefix; an empty prefix matches every file. Full paths
    ''' are joined with line feeds, the trailing feed is removed, and the text is split back into an
    ''' array. No match returns an empty array.
    ''' </summary>
    Public Function FilterArtists(ByVal sName As String, ByRef fFileArray() As FileInfo) As String()
        sName = sName.ToLower
        Dim sRetStr As String
        For Each ffile As FileInfo In fFileArray
            If ffile.Name.Length >= sName.Length Then
                If ffile.Name.Substring(0, sName.Length).ToLower = sName Then
                    sRetStr &= ffile.FullName & ControlChars.Lf
                End If
            End If
        Next
        If String.IsNullOrEmpty(sRetStr) Then
            Return New String() {}
        End If
        sRetStr = sRetStr.Substring(0, sRetStr.Length - 1)
        Return sRetStr.Split(ControlChars.Lf)
    End Function

    Sub WritePL(ByVal sArray() As String, ByVal sFilename As String, ByVal pFormat As PLType)
        ' Each format overwrites any existing file of the same name because append is False; M3U,
        ' AZP and TXT all write one full path per line.
        Select Case pFormat
            Case PLType.pM3U
                Dim sw As New StreamWriter(sFilename & ".m3u", False)
                For Each file As String In sArray
                    sw.WriteLine(file)
                Next
                sw.Close()
            Case PLType.pAZP
                Dim sw As New StreamWriter(sFilename & ".azp", False)
                For Each file As String In sArray
                    sw.WriteLine(file)
                Next
                sw.Close()
            Case PLType.pHTML
                Dim sw As New StreamWriter(sFilename & ".html", False)
                sw.WriteLine("<html>")
                sw.WriteLine(ControlChars.Tab & "<head>")
                sw.WriteLine(ControlChars.Tab & ControlChars.Tab & "<title>JalviTix Playlist</title>")
                sw.WriteLine(ControlChars.Tab & "</head>")
                sw.WriteLine(ControlChars.Tab & "<body leftmargin=70 bgcolor=" & ControlChars.Quote & "" & ControlChars.Quote & " link=" & ControlChars.Quote & "black" & ControlChars.Quote & " alink=" & ControlChars.Quote & "black" & ControlChars.Quote & " vlink=" & ControlChars.Quote & "black" & ControlChars.Quote & ">")
                sw.WriteLine(ControlChars.Tab & ControlChars.Tab & "<font color=" & ControlChars.Quote & "#FFFFFF" & ControlChars.Quote & " size=2>JalviTix Playlist :: Please click on the song you would like to play from the list below.</font><p><p>")
                sw.WriteLine(ControlChars.Tab & "<style type=" & ControlChars.Quote & "text/css" & ControlChars.Quote & ">")
                sw.WriteLine(ControlChars.Tab & ControlChars.Tab & "body {margin: 0 0 0 0; text-align:left; width:100%; height:100%; background-color: #C4C1BA; filter:progid:DXImageTransform.Microsoft.Gradient(startColorStr='#364F74', endColorStr='#FFFFFF', gradientType='0')}")
                sw.WriteLine("</style>")
                sw.WriteLine(ControlChars.Tab & ControlChars.Tab & "<font color=" & ControlChars.Quote & "#FFFFFF" & ControlChars.Quote & " size=2></font><p>")
                For Each file As String In sArray
                    sw.WriteLine(ControlChars.Tab & ControlChars.Tab & "&nbsp;&nbsp;&nbsp;<font face=" & ControlChars.Quote & "White" & ControlChars.Quote & " size=3><a href=" & ControlChars.Quote & "file://" & file.Replace("\", "/") & ControlChars.Quote & ">" & RemovePath(file) & "</a></font><br><br>")
                Next
                sw.Close()
            Case PLType.pTXT
                Dim sw As New StreamWriter(sFilename & ".txt", False)
                For Each file As String In sArray
                    sw.WriteLine(file)
                Next
                sw.Close()
            Case PLType.pXML
                Dim sw As New StreamWriter(sFilename & ".XML", False)
                sw.WriteLine("<playlist>")
                sw.WriteLine(ControlChars.Tab & "<title>JalviTix Playlist</title>")
                sw.WriteLine(ControlChars.Tab & "<copyright>(C)2004 EvvetorSoft</copyright>")
                For Each file As String In sArray
                    ' Paths are escaped so characters such as ampersands or quotes keep the
                    ' attribute well-formed.
                    sw.WriteLine(ControlChars.Tab & ControlChars.Tab & ControlChars.Tab & "<media src=" & ControlChars.Quote & System.Security.SecurityElement.Escape(file) & ControlChars.Quote & "/>")
                Next
                sw.WriteLine("</playlist>")
                sw.Close()
        End Select
    End Sub

    Public Function RemovePath(ByVal sFilename As String) As String
        ' InStrRev gives the 1-based position of the last backslash, which as a 0-based start
        ' skips past it: "C:\m\a.mp3" gives 5 and then "a.mp3". A name with no backslash gives 0
        ' and is kept whole.
        Dim sTempStr As String = sFilename.Substring(InStrRev(sFilename, "\"))
        ' Replace is case-sensitive, so an ".MP3" extension stays in the text.
        Return sTempStr.Replace(".mp3", "")
    End Function

    Private Sub frmMain_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Settings are saved on every close, including a close started from cmdClose_Click, which
        ' also calls Shutdown itself.
        Me.Shutdown()
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        ' The minimum-songs controls matter only in per-artist mode, so they are hidden while
        ' chkAll is ticked.
        Dim bChecked As Boolean
        If chkAll.Checked = False Then
            bChecked = True
        End If
        lblMin.Visible = bChecked
        nudSongs.Visible = bChecked
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Any error from the dialog jumps to the label and leaves the path unchanged; when the
        ' dialog returns Nothing, If keeps the old text.
        On Error GoTo out
        Dim bfd As New BrowseForFolder
        txtFolderMP3.Text = If(bfd.BrowseDialog("Select MP3 Folder"), txtFolderMP3.Text)
out:
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo out
        Dim bfd As New BrowseForFolder
        txtFolderPL.Text = If(bfd.BrowseDialog("Select Playlist Folder"), txtFolderPL.Text)
out:
    End Sub

    Private Sub btnreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreset.Click
        txtFolderMP3.Text = ""
        txtFolderPL.Text = ""
        cmbFormat.Text = ""
        ' Saves the cleared values at once, so they are also what the next load reads.
        Me.Shutdown()
    End Sub

    Private Sub btnabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmAbout As New About
        frmAbout.Show()
    End Sub

End Class
