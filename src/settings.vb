' A settings form that keeps five checkboxes in step with per-user Visual Basic settings. On load
' it reads each stored value into a label and ticks the matching box unless the value is "0".
' Button14 writes the choices back, and it adds or removes the program from the current user's Run
' registry key depending on runarez. It then trims memory and closes the form. The nested
' MemoryManagement class supplies the trimming through FlushMemory.
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Public Class settings
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Each choice is stored per user as 1 or 0 under EvvetorSoft/JalviTix.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Click
        If allowv.Checked = True Then
            SaveSetting("EvvetorSoft", "JalviTix", "playerplinfo", 1)
        Else
            SaveSetting("EvvetorSoft", "JalviTix", "playerplinfo", 0)
        End If
        If autoplay.Checked = True Then
            SaveSetting("EvvetorSoft", "JalviTix", "autoplay", 1)
        Else
            SaveSetting("EvvetorSoft", "JalviTix", "autoplay", 0)
        End If
        If enableti.Checked = True Then
            SaveSetting("EvvetorSoft", "JalviTix", "enableti", 1)
        Else
            SaveSetting("EvvetorSoft", "JalviTix", "enableti", 0)
        End If
        If runbak.Checked = True Then
            SaveSetting("EvvetorSoft", "JalviTix", "runbak", 1)
        Else
            SaveSetting("EvvetorSoft", "JalviTix", "runbak", 0)
        End If
        ' From here on, any runtime error jumps to error4, such as the Run key failing to open or
        ' a missing JalviTix value when deleting. The form still closes and the message still
        ' shows, but the FlushMemory call before the label is skipped. In the checked branch, a
        ' failure also leaves runarez unsaved.
        On Error GoTo error4
        If runarez.Checked = True Then
            Dim myKey As RegistryKey = Registry.CurrentUser.OpenSubKey _
            ("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            ' Stores the full executable path so that Windows starts the program at logon for this
            ' user.
            myKey.SetValue("JalviTix", Application.ExecutablePath)
            myKey.Close()
            SaveSetting("EvvetorSoft", "JalviTix", "runarez", 1)
        Else
            SaveSetting("EvvetorSoft", "JalviTix", "runarez", 0)
            Dim myKey As RegistryKey = Registry.CurrentUser.OpenSubKey _
            ("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)
            myKey.DeleteValue("JalviTix")
            myKey.Close()
        End If
        MemoryManagement.FlushMemory()
error4:
        Me.Close()
        Close()
        MemoryManagement.FlushMemory()
        MsgBox("JalviTix 6.0 will now close for the settings to take effect !!", MsgBoxStyle.Information, "JalviTix 6.0")
    End Sub

    Private Sub settings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A key that was never saved comes back as "", which is not "0". On first run, every box
        ' therefore shows ticked.
        Label2.Text = GetSetting("EvvetorSoft", "JalviTix", "autoplay", "")
        Label3.Text = GetSetting("EvvetorSoft", "JalviTix", "enableti", "")
        Label5.Text = GetSetting("EvvetorSoft", "JalviTix", "runarez", "")
        Label6.Text = GetSetting("EvvetorSoft", "JalviTix", "runbak", "")
        Label11.Text = GetSetting("EvvetorSoft", "JalviTix", "playerplinfo", "")
        If Label11.Text = "0" Then
            allowv.Checked = False
        Else
            allowv.Checked = True
        End If
        If Label2.Text = "0" Then
            autoplay.Checked = False
        Else
            autoplay.Checked = True
        End If
        If Label3.Text = "0" Then
            enableti.Checked = False
        Else
            enableti.Checked = True
        End If
        If Label5.Text = "0" Then
            runarez.Checked = False
        Else
            runarez.Checked = True
        End If
        If Label6.Text = "0" Then
            runbak.Checked = False
        Else
            runbak.Checked = True
        End If
    End Sub

    Private Sub setcancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Public Class MemoryManagement

#Region "Win API Functions and Constants"

        Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal process As IntPtr, ByVal minimumWorkingSetSize As Integer, ByVal maximumWorkingSetSize As Integer) As Integer

#End Region

#Region "MemoryManagement Methods"

        ''' <summary>
        ''' Waiting for finalizers after the collection lets objects they release be freed before
        ''' the working set is trimmed. Passing -1 for both sizes asks Windows to remove as many
        ''' pages as possible from the process.
        ''' </summary>
        Public Shared Sub FlushMemory()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            ' The working-set call is made only on NT-based Windows.
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess.Handle, -1, -1)
            End If
        End Sub

#End Region

    End Class
End Class
