''' <summary>
''' Shows the program's title and version, centred, in a 240 by 64 window.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        Me.Text = "About"
        Me.ClientSize = New System.Drawing.Size(240, 64)
        ' Docked to fill, the label stays centred at any window size.
        Me.Controls.Add(New Label With {.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
    End Sub

End Class
