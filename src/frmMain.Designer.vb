Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents lblFolderPL As System.Windows.Forms.Label
    Friend WithEvents txtFolderPL As System.Windows.Forms.TextBox
    Friend WithEvents cmbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormat As System.Windows.Forms.Label
    Friend WithEvents lblFolderMP3 As System.Windows.Forms.Label
    Friend WithEvents txtFolderMP3 As System.Windows.Forms.TextBox
    Friend WithEvents nudSongs As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnreset As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtFolderMP3 = New System.Windows.Forms.TextBox
        Me.txtFolderPL = New System.Windows.Forms.TextBox
        Me.cmbFormat = New System.Windows.Forms.ComboBox
        Me.lblFormat = New System.Windows.Forms.Label
        Me.lblFolderPL = New System.Windows.Forms.Label
        Me.lblFolderMP3 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.lblMin = New System.Windows.Forms.Label
        Me.nudSongs = New System.Windows.Forms.NumericUpDown
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.cmdStart = New System.Windows.Forms.Button
        Me.btnreset = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.nudSongs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(456, 128)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 24)
        Me.Button1.TabIndex = 37
        Me.Button1.Text = "Browse"
        Me.ToolTip1.SetToolTip(Me.Button1, "Browse for files.")
        '
        'txtFolderMP3
        '
        Me.txtFolderMP3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtFolderMP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolderMP3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolderMP3.ForeColor = System.Drawing.Color.Black
        Me.txtFolderMP3.Location = New System.Drawing.Point(256, 80)
        Me.txtFolderMP3.Name = "txtFolderMP3"
        Me.txtFolderMP3.ReadOnly = True
        Me.txtFolderMP3.Size = New System.Drawing.Size(184, 20)
        Me.txtFolderMP3.TabIndex = 25
        Me.txtFolderMP3.Text = ""
        '
        'txtFolderPL
        '
        Me.txtFolderPL.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.txtFolderPL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolderPL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFolderPL.ForeColor = System.Drawing.Color.Black
        Me.txtFolderPL.Location = New System.Drawing.Point(256, 128)
        Me.txtFolderPL.Name = "txtFolderPL"
        Me.txtFolderPL.ReadOnly = True
        Me.txtFolderPL.Size = New System.Drawing.Size(184, 20)
        Me.txtFolderPL.TabIndex = 31
        Me.txtFolderPL.Text = ""
        '
        'cmbFormat
        '
        Me.cmbFormat.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cmbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFormat.ForeColor = System.Drawing.Color.Black
        Me.cmbFormat.Items.AddRange(New Object() {".M3U", ".AZP", ".HTML", ".TXT", ".XML"})
        Me.cmbFormat.Location = New System.Drawing.Point(256, 176)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(184, 22)
        Me.cmbFormat.TabIndex = 29
        '
        'lblFormat
        '
        Me.lblFormat.BackColor = System.Drawing.Color.Transparent
        Me.lblFormat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormat.ForeColor = System.Drawing.Color.White
        Me.lblFormat.Location = New System.Drawing.Point(80, 184)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(168, 16)
        Me.lblFormat.TabIndex = 28
        Me.lblFormat.Text = "Step 3 :: Select Playlist Format:"
        '
        'lblFolderPL
        '
        Me.lblFolderPL.BackColor = System.Drawing.Color.Transparent
        Me.lblFolderPL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderPL.ForeColor = System.Drawing.Color.White
        Me.lblFolderPL.Location = New System.Drawing.Point(80, 136)
        Me.lblFolderPL.Name = "lblFolderPL"
        Me.lblFolderPL.Size = New System.Drawing.Size(160, 16)
        Me.lblFolderPL.TabIndex = 33
        Me.lblFolderPL.Text = "Step 2 :: Select Playlist Folder:"
        '
        'lblFolderMP3
        '
        Me.lblFolderMP3.BackColor = System.Drawing.Color.Transparent
        Me.lblFolderMP3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolderMP3.ForeColor = System.Drawing.Color.White
        Me.lblFolderMP3.Location = New System.Drawing.Point(80, 88)
        Me.lblFolderMP3.Name = "lblFolderMP3"
        Me.lblFolderMP3.Size = New System.Drawing.Size(160, 16)
        Me.lblFolderMP3.TabIndex = 26
        Me.lblFolderMP3.Text = "Step 1 :: Select MP3 Folder:"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(456, 80)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 24)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "Browse"
        Me.ToolTip1.SetToolTip(Me.Button2, "Browse for files.")
        '
        'lblMin
        '
        Me.lblMin.BackColor = System.Drawing.Color.Transparent
        Me.lblMin.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMin.ForeColor = System.Drawing.Color.White
        Me.lblMin.Location = New System.Drawing.Point(776, 104)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(8, 8)
        Me.lblMin.TabIndex = 34
        Me.lblMin.Text = "Minimum songs by each artist:"
        Me.lblMin.Visible = False
        '
        'nudSongs
        '
        Me.nudSongs.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudSongs.Location = New System.Drawing.Point(776, 96)
        Me.nudSongs.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudSongs.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nudSongs.Name = "nudSongs"
        Me.nudSongs.ReadOnly = True
        Me.nudSongs.Size = New System.Drawing.Size(8, 23)
        Me.nudSongs.TabIndex = 35
        Me.nudSongs.Value = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudSongs.Visible = False
        '
        'chkAll
        '
        Me.chkAll.BackColor = System.Drawing.Color.Transparent
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAll.ForeColor = System.Drawing.Color.White
        Me.chkAll.Location = New System.Drawing.Point(776, 104)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(8, 8)
        Me.chkAll.TabIndex = 36
        Me.chkAll.Text = "Create one playlist for all my MP3s"
        Me.chkAll.Visible = False
        '
        'cmdStart
        '
        Me.cmdStart.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cmdStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdStart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStart.ForeColor = System.Drawing.Color.Black
        Me.cmdStart.Location = New System.Drawing.Point(488, 224)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(152, 24)
        Me.cmdStart.TabIndex = 18
        Me.cmdStart.Text = "Start"
        Me.ToolTip1.SetToolTip(Me.cmdStart, "Start Playlist Generation.")
        '
        'btnreset
        '
        Me.btnreset.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.btnreset.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnreset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnreset.ForeColor = System.Drawing.Color.Black
        Me.btnreset.Location = New System.Drawing.Point(8, 224)
        Me.btnreset.Name = "btnreset"
        Me.btnreset.Size = New System.Drawing.Size(152, 24)
        Me.btnreset.TabIndex = 39
        Me.btnreset.Text = "Reset Playlist Manager"
        Me.ToolTip1.SetToolTip(Me.btnreset, "Reset Playlist Manager.")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 56)
        Me.Panel1.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(56, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(648, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "This Program can create playlists for .TXT, .HTM, .XML and M3U . Please follow th" & _
        "e steps below to use this application."
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 23)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "JalviTix Playlist Manager."
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(650, 256)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblMin)
        Me.Controls.Add(Me.nudSongs)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.lblFormat)
        Me.Controls.Add(Me.lblFolderPL)
        Me.Controls.Add(Me.lblFolderMP3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.txtFolderMP3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtFolderPL)
        Me.Controls.Add(Me.cmbFormat)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.btnreset)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Playlist Manager"
        CType(Me.nudSongs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
