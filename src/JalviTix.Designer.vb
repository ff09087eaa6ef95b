<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JalviTix
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.playlist = New System.Windows.Forms.ListBox
        Me.btnlibrary = New System.Windows.Forms.Button
        Me.btnsettings = New System.Windows.Forms.Button
        Me.btnplaylist = New System.Windows.Forms.Button
        Me.btnid3 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'playlist
        '
        Me.playlist.FormattingEnabled = True
        Me.playlist.HorizontalScrollbar = True
        Me.playlist.Location = New System.Drawing.Point(12, 12)
        Me.playlist.Name = "playlist"
        Me.playlist.Size = New System.Drawing.Size(528, 264)
        Me.playlist.TabIndex = 0
        '
        'btnlibrary
        '
        Me.btnlibrary.Location = New System.Drawing.Point(12, 288)
        Me.btnlibrary.Name = "btnlibrary"
        Me.btnlibrary.Size = New System.Drawing.Size(120, 23)
        Me.btnlibrary.TabIndex = 1
        Me.btnlibrary.Text = "Library"
        Me.btnlibrary.UseVisualStyleBackColor = True
        '
        'btnsettings
        '
        Me.btnsettings.Location = New System.Drawing.Point(148, 288)
        Me.btnsettings.Name = "btnsettings"
        Me.btnsettings.Size = New System.Drawing.Size(120, 23)
        Me.btnsettings.TabIndex = 2
        Me.btnsettings.Text = "Settings"
        Me.btnsettings.UseVisualStyleBackColor = True
        '
        'btnplaylist
        '
        Me.btnplaylist.Location = New System.Drawing.Point(284, 288)
        Me.btnplaylist.Name = "btnplaylist"
        Me.btnplaylist.Size = New System.Drawing.Size(120, 23)
        Me.btnplaylist.TabIndex = 3
        Me.btnplaylist.Text = "Playlist Manager"
        Me.btnplaylist.UseVisualStyleBackColor = True
        '
        'btnid3
        '
        Me.btnid3.Location = New System.Drawing.Point(420, 288)
        Me.btnid3.Name = "btnid3"
        Me.btnid3.Size = New System.Drawing.Size(120, 23)
        Me.btnid3.TabIndex = 4
        Me.btnid3.Text = "ID3 Editor"
        Me.btnid3.UseVisualStyleBackColor = True
        '
        'JalviTix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 323)
        Me.Controls.Add(Me.playlist)
        Me.Controls.Add(Me.btnlibrary)
        Me.Controls.Add(Me.btnsettings)
        Me.Controls.Add(Me.btnplaylist)
        Me.Controls.Add(Me.btnid3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "JalviTix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Playlist"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents playlist As System.Windows.Forms.ListBox
    Friend WithEvents btnlibrary As System.Windows.Forms.Button
    Friend WithEvents btnsettings As System.Windows.Forms.Button
    Friend WithEvents btnplaylist As System.Windows.Forms.Button
    Friend WithEvents btnid3 As System.Windows.Forms.Button
End Class
