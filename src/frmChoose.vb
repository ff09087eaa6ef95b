''' <summary>
''' Lets the user pick an MP3 through linked drive, folder and file lists, then opens the tag dialog
''' on it. Choosing a drive moves the folder list, and a folder change points the file list at it.
''' Double-clicking a file, or the first menu item, builds the full path into MP3FileName before
''' showing frmTag modally. DefInstance keeps one shared instance and recreates it after disposal.
''' Loading and closing both trim the process's memory.
''' </summary>
Friend Class frmChoose
    Inherits System.Windows.Forms.Form
#Region "Memory Managment"
    Public Class MemoryManagement
        Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" _
  (ByVal process As IntPtr, _
   ByVal minimumWorkingSetSize As Integer, _
   ByVal maximumWorkingSetSize As Integer) As Integer

        ''' <summary>
        ''' Collects garbage and waits for finalizers, then on NT passes -1 for both sizes to
        ''' SetProcessWorkingSetSize, which asks Windows to trim the working set.
        ''' </summary>
        Public Shared Sub FlushMemory()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            If (Environment.OSVersion.Platform = PlatformID.Win32NT) Then
                SetProcessWorkingSetSize(Diagnostics.Process.GetCurrentProcess.Handle, _
                -1, -1)
            End If
        End Sub
    End Class
#End Region

    Public Sub New()
        MyBase.New()
        ' The form becomes the default instance only if DefInstance is building it or it is the
        ' entry point's class. A failed lookup is ignored.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmChoose
        Get
            ' Making a new form when the old one is disposed is what lets callers dispose after
            ' ShowDialog.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmChoose()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmChoose)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    Private Shared m_vb6FormDefInstance As frmChoose
    Private Shared m_InitializingDefInstance As Boolean

    Private Sub dirMP3_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dirMP3.Change
        fileMP3.FileName = dirMP3.Path
    End Sub


    Private Sub drvMP3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles drvMP3.SelectedIndexChanged
        Try
            ' The Try handles a drive that cannot be read, such as an empty one, with a message
            ' instead of an exception.
            dirMP3.Path = drvMP3.Drive
            fileMP3.FileName = dirMP3.Path
        Catch e As Exception
            MsgBox("Drive is unavailable or JalviTix can't read this drive !", MsgBoxStyle.Information, "JalviTix 6.0")
        End Try

    End Sub

    Private Sub fileMP3_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fileMP3.DoubleClick
        ' A root like "C:\" (length 3) already ends in a backslash, while "C:\Music" gets one,
        ' giving "C:\Music\a.mp3".
        If Len(fileMP3.Path) > 3 Then
            MP3FileName = fileMP3.Path & "\"
        Else
            MP3FileName = fileMP3.Path
        End If
        MP3FileName = MP3FileName & fileMP3.FileName
        frmTag.DefInstance.ShowDialog()
        ' A closed dialog is only hidden; disposing it makes the next file open in a fresh form.
        frmTag.DefInstance.Dispose()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Builds the path the same way as the double-click handler.
        If Len(fileMP3.Path) > 3 Then
            MP3FileName = fileMP3.Path & "\"
        Else
            MP3FileName = fileMP3.Path
        End If
        MP3FileName = MP3FileName & fileMP3.FileName
        frmTag.DefInstance.ShowDialog()
        frmTag.DefInstance.Dispose()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        fileMP3.Items.Clear()
    End Sub

    Private Sub frmChoose_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Trims memory as the form opens. The Closing handler does the same.
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub frmChoose_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        MemoryManagement.FlushMemory()
    End Sub

End Class
