' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which is not to
' be had here: only the members that this program uses, written from their callers.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' A string of a fixed length: text assigned to Value is padded with spaces or cut to it.
    ''' </summary>
    Public Class FixedLengthString
        Private ReadOnly m_Length As Integer
        Private m_Value As String

        Public Sub New(ByVal MaxChars As Integer)
            m_Length = MaxChars
            Value = ""
        End Sub

        Public Property Value() As String
            Get
                Return m_Value
            End Get
            Set(ByVal NewValue As String)
                m_Value = Left(NewValue & Space(m_Length), m_Length)
            End Set
        End Property
    End Class

    Public Module Support
        ''' <summary>
        ''' The "&lt;" style gives the text in lower case; any other style is Strings.Format's.
        ''' </summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If Style = "<" Then Return LCase(CStr(Expression))
            Return Strings.Format(Expression, Style)
        End Function
    End Module

    ''' <summary>
    ''' Lists the machine's drives, the current folder's drive selected.
    ''' </summary>
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            For Each d As DriveInfo In DriveInfo.GetDrives()
                Items.Add(d.Name)
            Next
            SelectedItem = Global.System.IO.Path.GetPathRoot(Environment.CurrentDirectory)
        End Sub

        Public ReadOnly Property Drive() As String
            Get
                Return CStr(SelectedItem)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Lists the folders of Path, with ".." first below a root; a double-click goes into the
    ''' folder or back up. Change is raised whenever Path is set.
    ''' </summary>
    Public Class DirListBox
        Inherits ListBox

        Public Event Change As EventHandler
        Private m_Path As String

        Public Sub New()
            Path = Environment.CurrentDirectory
        End Sub

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal Value As String)
                m_Path = Global.System.IO.Path.GetFullPath(Value)
                Items.Clear()
                If Directory.GetParent(m_Path) IsNot Nothing Then Items.Add("..")
                Dim sDirs() As String = Directory.GetDirectories(m_Path)
                Array.Sort(sDirs)
                For Each sDir As String In sDirs
                    Items.Add(Global.System.IO.Path.GetFileName(sDir))
                Next
                RaiseEvent Change(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            If SelectedItem IsNot Nothing Then Path = Global.System.IO.Path.Combine(m_Path, CStr(SelectedItem))
            MyBase.OnDoubleClick(e)
        End Sub
    End Class

    ''' <summary>
    ''' Lists the files of Path that match Pattern ("*.mp3;*.wma"). Setting FileName to a folder
    ''' shows that folder's files; reading it gives the selected file's name.
    ''' </summary>
    Public Class FileListBox
        Inherits ListBox

        Private m_Path As String = Environment.CurrentDirectory
        Private m_Pattern As String = "*.*"

        Public Sub New()
            Refill()
        End Sub

        Public Property Pattern() As String
            Get
                Return m_Pattern
            End Get
            Set(ByVal Value As String)
                m_Pattern = Value
                Refill()
            End Set
        End Property

        Public Property Path() As String
            Get
                Return m_Path
            End Get
            Set(ByVal Value As String)
                m_Path = Global.System.IO.Path.GetFullPath(Value)
                Refill()
            End Set
        End Property

        Public Property FileName() As String
            Get
                Return CStr(SelectedItem)
            End Get
            Set(ByVal Value As String)
                Path = Value
            End Set
        End Property

        Private Sub Refill()
            Items.Clear()
            For Each sPattern As String In m_Pattern.Split(";"c)
                Dim sFiles() As String = Directory.GetFiles(m_Path, sPattern)
                Array.Sort(sFiles)
                For Each sFile As String In sFiles
                    Items.Add(Global.System.IO.Path.GetFileName(sFile))
                Next
            Next
        End Sub
    End Class

End Namespace
