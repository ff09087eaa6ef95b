Partial Class settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents allowv As System.Windows.Forms.CheckBox
    Friend WithEvents autoplay As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents enableti As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents runarez As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents runbak As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(settings))
        Me.Button14 = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.allowv = New System.Windows.Forms.CheckBox
        Me.autoplay = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.enableti = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.runarez = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.runbak = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.Color.Black
        Me.Button14.Location = New System.Drawing.Point(176, 232)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(136, 23)
        Me.Button14.TabIndex = 77
        Me.Button14.Text = "Apply"
        Me.ToolTip1.SetToolTip(Me.Button14, "Apply your settings.")
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(496, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(8, 8)
        Me.Label11.TabIndex = 86
        Me.Label11.Text = "Label11"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(496, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(8, 8)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "Label4"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'allowv
        '
        Me.allowv.BackColor = System.Drawing.Color.Transparent
        Me.allowv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.allowv.ForeColor = System.Drawing.Color.White
        Me.allowv.Location = New System.Drawing.Point(120, 160)
        Me.allowv.Name = "allowv"
        Me.allowv.Size = New System.Drawing.Size(264, 24)
        Me.allowv.TabIndex = 96
        Me.allowv.Text = "Automaticly allow visualizer to cover playlist ?"
        '
        'autoplay
        '
        Me.autoplay.BackColor = System.Drawing.Color.Transparent
        Me.autoplay.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.autoplay.ForeColor = System.Drawing.Color.White
        Me.autoplay.Location = New System.Drawing.Point(120, 192)
        Me.autoplay.Name = "autoplay"
        Me.autoplay.Size = New System.Drawing.Size(280, 24)
        Me.autoplay.TabIndex = 97
        Me.autoplay.Text = "Automaticly play media when adding it to Playlist ?"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(496, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(8, 8)
        Me.Label2.TabIndex = 98
        Me.Label2.Text = "Label2"
        '
        'enableti
        '
        Me.enableti.BackColor = System.Drawing.Color.Transparent
        Me.enableti.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enableti.ForeColor = System.Drawing.Color.White
        Me.enableti.Location = New System.Drawing.Point(120, 64)
        Me.enableti.Name = "enableti"
        Me.enableti.Size = New System.Drawing.Size(128, 24)
        Me.enableti.TabIndex = 99
        Me.enableti.Text = "Enable tray icon ?"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(496, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(8, 8)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "Label3"
        '
        'runarez
        '
        Me.runarez.BackColor = System.Drawing.Color.Transparent
        Me.runarez.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.runarez.ForeColor = System.Drawing.Color.White
        Me.runarez.Location = New System.Drawing.Point(120, 96)
        Me.runarez.Name = "runarez"
        Me.runarez.Size = New System.Drawing.Size(240, 24)
        Me.runarez.TabIndex = 102
        Me.runarez.Text = "Run JalviTix on Windows Startup ?"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(496, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(8, 8)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "Label5"
        '
        'runbak
        '
        Me.runbak.BackColor = System.Drawing.Color.Transparent
        Me.runbak.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.runbak.ForeColor = System.Drawing.Color.White
        Me.runbak.Location = New System.Drawing.Point(120, 128)
        Me.runbak.Name = "runbak"
        Me.runbak.Size = New System.Drawing.Size(256, 24)
        Me.runbak.TabIndex = 104
        Me.runbak.Text = "Run JalviTix Playlist Backup ever 10min ?"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(496, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(8, 8)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "Label6"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(528, 56)
        Me.Panel1.TabIndex = 106
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(56, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 16)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "JalviTix settings can be changed though the bollow tickboxs !"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(152, 23)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "JalviTix Settings."
        '
        'settings
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(506, 264)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.runbak)
        Me.Controls.Add(Me.runarez)
        Me.Controls.Add(Me.enableti)
        Me.Controls.Add(Me.autoplay)
        Me.Controls.Add(Me.allowv)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
