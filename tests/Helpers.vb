Imports System.Reflection
Imports System.Threading

''' <summary>
''' Answers each message box with its first button (OK) as soon as it shows, on whichever thread
''' shows it, and keeps its text, so that a test can run code that ends in MsgBox or MessageBox.Show.
''' </summary>
Public NotInheritable Class MessageBoxes
    Implements IDisposable

    Private ReadOnly m_Texts As New List(Of String)
    Private ReadOnly m_Seen As New HashSet(Of Form)
    Private m_Stop As Boolean

    Public Sub New()
        Dim watcher As New Thread(AddressOf Watch)
        watcher.IsBackground = True
        watcher.Start()
    End Sub

    Public ReadOnly Property Texts() As String()
        Get
            SyncLock m_Texts
                Return m_Texts.ToArray()
            End SyncLock
        End Get
    End Property

    Private Sub Watch()
        Do Until m_Stop
            Dim shown() As Form = {}
            Try
                shown = Application.OpenForms.Cast(Of Form)().ToArray()
            Catch ex As InvalidOperationException
            End Try
            For Each box As Form In shown
                If box.GetType().Name = "MessageBoxForm" AndAlso box.IsHandleCreated AndAlso m_Seen.Add(box) Then
                    SyncLock m_Texts
                        m_Texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    End SyncLock
                    Dim buttons() As Button = CType(box.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box), Button())
                    box.BeginInvoke(New MethodInvoker(AddressOf buttons(0).PerformClick))
                End If
            Next
            Thread.Sleep(20)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Stop = True
    End Sub
End Class

Public Module UI

    ''' <summary>
    ''' The main window as the program reaches it: the default instance of this thread.
    ''' </summary>
    Public Function MainWindow() As JalviTix
        Return Global.MP3.My.MyProject.Forms.JalviTix
    End Function

    ''' <summary>
    ''' Runs action on the first visible form of type T, from a timer of this thread, so that it
    ''' also runs inside a ShowDialog that this thread starts next.
    ''' </summary>
    Public Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim shown As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                   If shown IsNot Nothing Then
                                       timer.Dispose()
                                       action(shown)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Lets this thread's timers and messages run for the given time.
    ''' </summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Raises a control's event the way Windows Forms does, through its protected On... method.
    ''' </summary>
    Public Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal e As EventArgs)
        target.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Public Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

End Module
