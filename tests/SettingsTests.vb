Imports Microsoft.Win32

Public Class SettingsTests

    Private Const RunKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>
    ''' Forgets what earlier tests stored, and the Run key itself.
    ''' </summary>
    Private Shared Sub FirstRun()
        Registry.CurrentUser.DeleteSubKeyTree("Software\VB and VBA Program Settings\EvvetorSoft", False)
        Registry.CurrentUser.DeleteSubKeyTree(RunKey, False)
    End Sub

    ''' <summary>
    ''' The boxes as a new Settings window shows them, 1 for ticked: allowv, autoplay, enableti,
    ''' runarez, runbak.
    ''' </summary>
    Private Shared Function Ticks() As String
        Using frm As New settings
            frm.Show()
            Return String.Concat({frm.allowv, frm.autoplay, frm.enableti, frm.runarez, frm.runbak}.Select(Function(box) If(box.Checked, "1", "0")))
        End Using
    End Function

    ''' <summary>
    ''' Opens Settings, lets change set the boxes and presses Apply; returns the messages shown.
    ''' </summary>
    Private Shared Function Apply(ByVal change As Action(Of settings)) As String()
        Using boxes As New MessageBoxes
            Dim frm As New settings
            frm.Show()
            change(frm)
            frm.Button14.PerformClick()
            Assert.True(frm.IsDisposed)
            Return boxes.Texts
        End Using
    End Function

    <Fact>
    Public Sub ApplyStoresTheBoxesForTheNextWindow()
        FirstRun()
        Registry.CurrentUser.CreateSubKey(RunKey).Close()
        Dim shown() As String = Apply(Sub(frm)
                                          frm.autoplay.Checked = False
                                          frm.runbak.Checked = False
                                      End Sub)
        Assert.Contains("will now close", shown.Single())
        Assert.Equal("10110", Ticks())
    End Sub

    <Fact>
    Public Sub FirstRunTicksEveryBox()
        FirstRun()
        Assert.Equal("11111", Ticks())
    End Sub

    <Fact>
    Public Sub RunEntryIsWrittenForATickedBoxAndDeletedForAnUntickedOne()
        FirstRun()
        Registry.CurrentUser.CreateSubKey(RunKey).Close()
        Apply(Sub(frm) frm.runarez.Checked = True)
        Assert.Single(Registry.CurrentUser.OpenSubKey(RunKey).GetValueNames())
        ' The entry starts the program from where it is.
        Assert.Equal(Application.ExecutablePath, Registry.CurrentUser.OpenSubKey(RunKey).GetValue("JalviTix"))
        Apply(Sub(frm) frm.runarez.Checked = False)
        Assert.Empty(Registry.CurrentUser.OpenSubKey(RunKey).GetValueNames())
        Assert.Equal("11101", Ticks())
    End Sub

    <Fact>
    Public Sub WithoutTheRunKeyApplyStillClosesAndShowsItsMessage()
        FirstRun()
        Dim shown() As String = Apply(Sub(frm) frm.runarez.Checked = False)
        Assert.Contains("will now close", shown.Single())
        Assert.Equal("11101", Ticks())
        Assert.Null(Registry.CurrentUser.OpenSubKey(RunKey))
    End Sub

End Class
