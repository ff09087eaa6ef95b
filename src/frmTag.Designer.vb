Option Strict Off
Option Explicit On
Partial Class frmTag
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdRemove As System.Windows.Forms.Button
	Public WithEvents labYear As System.Windows.Forms.Label
	Public WithEvents labComent As System.Windows.Forms.Label
	Public WithEvents labTitle As System.Windows.Forms.Label
	Public WithEvents labAlbum As System.Windows.Forms.Label
	Public WithEvents labArtist As System.Windows.Forms.Label
	Public WithEvents labBitRate As System.Windows.Forms.Label
	Public WithEvents labLayer As System.Windows.Forms.Label
	Public WithEvents labLength As System.Windows.Forms.Label
	Public WithEvents labSize As System.Windows.Forms.Label
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	Public WithEvents labFreq As System.Windows.Forms.Label
	Friend WithEvents Artist As System.Windows.Forms.TextBox
	Friend WithEvents Title As System.Windows.Forms.TextBox
	Friend WithEvents Album As System.Windows.Forms.TextBox
	Friend WithEvents Year As System.Windows.Forms.TextBox
	Friend WithEvents Comment As System.Windows.Forms.TextBox
	Friend WithEvents Track As System.Windows.Forms.TextBox
	Public WithEvents labTrack As System.Windows.Forms.Label
	Public WithEvents labCopyright As System.Windows.Forms.Label
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTag))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.labYear = New System.Windows.Forms.Label
        Me.labComent = New System.Windows.Forms.Label
        Me.labTitle = New System.Windows.Forms.Label
        Me.labAlbum = New System.Windows.Forms.Label
        Me.labArtist = New System.Windows.Forms.Label
        Me.labBitRate = New System.Windows.Forms.Label
        Me.labLayer = New System.Windows.Forms.Label
        Me.labFreq = New System.Windows.Forms.Label
        Me.labLength = New System.Windows.Forms.Label
        Me.labSize = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.labTrack = New System.Windows.Forms.Label
        Me.labCopyright = New System.Windows.Forms.Label
        Me.Artist = New System.Windows.Forms.TextBox
        Me.Title = New System.Windows.Forms.TextBox
        Me.Album = New System.Windows.Forms.TextBox
        Me.Year = New System.Windows.Forms.TextBox
        Me.Comment = New System.Windows.Forms.TextBox
        Me.Track = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.Black
        Me.cmdSave.Location = New System.Drawing.Point(504, 272)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(104, 25)
        Me.cmdSave.TabIndex = 25
        Me.cmdSave.Text = "Save Changes"
        Me.ToolTip1.SetToolTip(Me.cmdSave, "Save Changes.")
        '
        'cmdRemove
        '
        Me.cmdRemove.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.cmdRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRemove.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRemove.ForeColor = System.Drawing.Color.Black
        Me.cmdRemove.Location = New System.Drawing.Point(8, 272)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRemove.Size = New System.Drawing.Size(104, 25)
        Me.cmdRemove.TabIndex = 23
        Me.cmdRemove.Text = "Remove ID3 Tag"
        Me.ToolTip1.SetToolTip(Me.cmdRemove, "Remove ID3 Tag.")
        '
        'labYear
        '
        Me.labYear.BackColor = System.Drawing.Color.Transparent
        Me.labYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.labYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labYear.ForeColor = System.Drawing.Color.White
        Me.labYear.Location = New System.Drawing.Point(24, 168)
        Me.labYear.Name = "labYear"
        Me.labYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labYear.Size = New System.Drawing.Size(32, 16)
        Me.labYear.TabIndex = 11
        Me.labYear.Text = "Year"
        Me.labYear.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labComent
        '
        Me.labComent.BackColor = System.Drawing.Color.Transparent
        Me.labComent.Cursor = System.Windows.Forms.Cursors.Default
        Me.labComent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labComent.ForeColor = System.Drawing.Color.White
        Me.labComent.Location = New System.Drawing.Point(24, 200)
        Me.labComent.Name = "labComent"
        Me.labComent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labComent.Size = New System.Drawing.Size(56, 16)
        Me.labComent.TabIndex = 10
        Me.labComent.Text = "Comment"
        Me.labComent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labTitle
        '
        Me.labTitle.BackColor = System.Drawing.Color.Transparent
        Me.labTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.labTitle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.ForeColor = System.Drawing.Color.White
        Me.labTitle.Location = New System.Drawing.Point(24, 104)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labTitle.Size = New System.Drawing.Size(32, 16)
        Me.labTitle.TabIndex = 9
        Me.labTitle.Text = "Title"
        Me.labTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labAlbum
        '
        Me.labAlbum.BackColor = System.Drawing.Color.Transparent
        Me.labAlbum.Cursor = System.Windows.Forms.Cursors.Default
        Me.labAlbum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAlbum.ForeColor = System.Drawing.Color.White
        Me.labAlbum.Location = New System.Drawing.Point(24, 136)
        Me.labAlbum.Name = "labAlbum"
        Me.labAlbum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labAlbum.Size = New System.Drawing.Size(39, 16)
        Me.labAlbum.TabIndex = 8
        Me.labAlbum.Text = "Album"
        Me.labAlbum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labArtist
        '
        Me.labArtist.BackColor = System.Drawing.Color.Transparent
        Me.labArtist.Cursor = System.Windows.Forms.Cursors.Default
        Me.labArtist.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labArtist.ForeColor = System.Drawing.Color.White
        Me.labArtist.Location = New System.Drawing.Point(24, 72)
        Me.labArtist.Name = "labArtist"
        Me.labArtist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labArtist.Size = New System.Drawing.Size(34, 16)
        Me.labArtist.TabIndex = 7
        Me.labArtist.Text = "Artist"
        Me.labArtist.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labBitRate
        '
        Me.labBitRate.BackColor = System.Drawing.Color.Transparent
        Me.labBitRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.labBitRate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labBitRate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBitRate.ForeColor = System.Drawing.Color.Black
        Me.labBitRate.Location = New System.Drawing.Point(352, 168)
        Me.labBitRate.Name = "labBitRate"
        Me.labBitRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labBitRate.Size = New System.Drawing.Size(248, 16)
        Me.labBitRate.TabIndex = 28
        '
        'labLayer
        '
        Me.labLayer.BackColor = System.Drawing.Color.Transparent
        Me.labLayer.Cursor = System.Windows.Forms.Cursors.Default
        Me.labLayer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labLayer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLayer.ForeColor = System.Drawing.Color.Black
        Me.labLayer.Location = New System.Drawing.Point(352, 200)
        Me.labLayer.Name = "labLayer"
        Me.labLayer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labLayer.Size = New System.Drawing.Size(248, 16)
        Me.labLayer.TabIndex = 27
        '
        'labFreq
        '
        Me.labFreq.BackColor = System.Drawing.Color.Transparent
        Me.labFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.labFreq.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labFreq.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFreq.ForeColor = System.Drawing.Color.Black
        Me.labFreq.Location = New System.Drawing.Point(352, 232)
        Me.labFreq.Name = "labFreq"
        Me.labFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labFreq.Size = New System.Drawing.Size(248, 16)
        Me.labFreq.TabIndex = 17
        '
        'labLength
        '
        Me.labLength.BackColor = System.Drawing.Color.Transparent
        Me.labLength.Cursor = System.Windows.Forms.Cursors.Default
        Me.labLength.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labLength.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLength.ForeColor = System.Drawing.Color.Black
        Me.labLength.Location = New System.Drawing.Point(352, 104)
        Me.labLength.Name = "labLength"
        Me.labLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labLength.Size = New System.Drawing.Size(248, 16)
        Me.labLength.TabIndex = 16
        '
        'labSize
        '
        Me.labSize.BackColor = System.Drawing.Color.Transparent
        Me.labSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.labSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labSize.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSize.ForeColor = System.Drawing.Color.Black
        Me.labSize.Location = New System.Drawing.Point(352, 72)
        Me.labSize.Name = "labSize"
        Me.labSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labSize.Size = New System.Drawing.Size(248, 16)
        Me.labSize.TabIndex = 15
        '
        'labTrack
        '
        Me.labTrack.BackColor = System.Drawing.Color.Transparent
        Me.labTrack.Cursor = System.Windows.Forms.Cursors.Default
        Me.labTrack.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTrack.ForeColor = System.Drawing.Color.White
        Me.labTrack.Location = New System.Drawing.Point(24, 232)
        Me.labTrack.Name = "labTrack"
        Me.labTrack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labTrack.Size = New System.Drawing.Size(34, 16)
        Me.labTrack.TabIndex = 51
        Me.labTrack.Text = "Track"
        Me.labTrack.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labCopyright
        '
        Me.labCopyright.BackColor = System.Drawing.Color.Transparent
        Me.labCopyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.labCopyright.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.labCopyright.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCopyright.ForeColor = System.Drawing.Color.Black
        Me.labCopyright.Location = New System.Drawing.Point(352, 136)
        Me.labCopyright.Name = "labCopyright"
        Me.labCopyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labCopyright.Size = New System.Drawing.Size(248, 16)
        Me.labCopyright.TabIndex = 52
        '
        'Artist
        '
        Me.Artist.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Artist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Artist.ForeColor = System.Drawing.Color.Black
        Me.Artist.Location = New System.Drawing.Point(88, 72)
        Me.Artist.Name = "Artist"
        Me.Artist.Size = New System.Drawing.Size(232, 20)
        Me.Artist.TabIndex = 53
        Me.Artist.Text = ""
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Title.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Title.ForeColor = System.Drawing.Color.Black
        Me.Title.Location = New System.Drawing.Point(88, 104)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(232, 20)
        Me.Title.TabIndex = 54
        Me.Title.Text = ""
        '
        'Album
        '
        Me.Album.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Album.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Album.ForeColor = System.Drawing.Color.Black
        Me.Album.Location = New System.Drawing.Point(88, 136)
        Me.Album.Name = "Album"
        Me.Album.Size = New System.Drawing.Size(232, 20)
        Me.Album.TabIndex = 55
        Me.Album.Text = ""
        '
        'Year
        '
        Me.Year.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Year.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Year.ForeColor = System.Drawing.Color.Black
        Me.Year.Location = New System.Drawing.Point(88, 168)
        Me.Year.Name = "Year"
        Me.Year.Size = New System.Drawing.Size(232, 20)
        Me.Year.TabIndex = 56
        Me.Year.Text = ""
        '
        'Comment
        '
        Me.Comment.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Comment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Comment.ForeColor = System.Drawing.Color.Black
        Me.Comment.Location = New System.Drawing.Point(88, 200)
        Me.Comment.Name = "Comment"
        Me.Comment.Size = New System.Drawing.Size(232, 20)
        Me.Comment.TabIndex = 57
        Me.Comment.Text = ""
        '
        'Track
        '
        Me.Track.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Track.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Track.ForeColor = System.Drawing.Color.Black
        Me.Track.Location = New System.Drawing.Point(88, 232)
        Me.Track.Name = "Track"
        Me.Track.Size = New System.Drawing.Size(232, 20)
        Me.Track.TabIndex = 58
        Me.Track.Text = ""
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(664, 56)
        Me.Panel1.TabIndex = 59
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(32, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(592, 16)
        Me.Label5.TabIndex = 60
        Me.Label5.Text = "This Program can create and edit ID3 tags, Please follow the steps bellow to succ" & _
            "essfully edit or create an ID3 Tag."
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(184, 23)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "JalviTix ID3 Tag Editor."
        '
        'frmTag
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(618, 304)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Track)
        Me.Controls.Add(Me.Comment)
        Me.Controls.Add(Me.Year)
        Me.Controls.Add(Me.Album)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.Artist)
        Me.Controls.Add(Me.labCopyright)
        Me.Controls.Add(Me.labTrack)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.labArtist)
        Me.Controls.Add(Me.labAlbum)
        Me.Controls.Add(Me.labYear)
        Me.Controls.Add(Me.labComent)
        Me.Controls.Add(Me.labBitRate)
        Me.Controls.Add(Me.labLayer)
        Me.Controls.Add(Me.labFreq)
        Me.Controls.Add(Me.labLength)
        Me.Controls.Add(Me.labSize)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 19)
        Me.MaximizeBox = False
        Me.Name = "frmTag"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ID3 Editor"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
