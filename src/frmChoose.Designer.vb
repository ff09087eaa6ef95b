Partial Class frmChoose
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents fileMP3 As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Public WithEvents dirMP3 As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Protected WithEvents drvMP3 As Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmChoose))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fileMP3 = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.dirMP3 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.drvMP3 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fileMP3
        '
        Me.fileMP3.AllowDrop = True
        Me.fileMP3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.fileMP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fileMP3.ContextMenu = Me.ContextMenu1
        Me.fileMP3.Cursor = System.Windows.Forms.Cursors.Default
        Me.fileMP3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fileMP3.ForeColor = System.Drawing.Color.Black
        Me.fileMP3.Location = New System.Drawing.Point(8, 336)
        Me.fileMP3.Name = "fileMP3"
        Me.fileMP3.Pattern = "*.mp3;*.wma"
        Me.fileMP3.Size = New System.Drawing.Size(744, 170)
        Me.fileMP3.TabIndex = 2
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Select File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "Remove All"
        '
        'dirMP3
        '
        Me.dirMP3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.dirMP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dirMP3.Cursor = System.Windows.Forms.Cursors.Default
        Me.dirMP3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dirMP3.ForeColor = System.Drawing.Color.Black
        Me.dirMP3.IntegralHeight = False
        Me.dirMP3.Location = New System.Drawing.Point(8, 136)
        Me.dirMP3.Name = "dirMP3"
        Me.dirMP3.Size = New System.Drawing.Size(744, 168)
        Me.dirMP3.TabIndex = 1
        '
        'drvMP3
        '
        Me.drvMP3.AllowDrop = True
        Me.drvMP3.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.drvMP3.Cursor = System.Windows.Forms.Cursors.Default
        Me.drvMP3.DropDownWidth = 160
        Me.drvMP3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drvMP3.ForeColor = System.Drawing.Color.Black
        Me.drvMP3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.drvMP3.Location = New System.Drawing.Point(176, 72)
        Me.drvMP3.Name = "drvMP3"
        Me.drvMP3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.drvMP3.Size = New System.Drawing.Size(576, 21)
        Me.drvMP3.TabIndex = 0
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyMusic
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(16, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Step 1 :: Select Your Drive ..."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(16, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Step 2 :: Select The Folder ..."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 312)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Step 3 :: Select The File ..."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 56)
        Me.Panel1.TabIndex = 40
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(56, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(592, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "This Program can create and edit ID3 tags, Please follow the steps bellow to suc" & _
            "cessfully edit or create an ID3 Tag."
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(184, 23)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "JalviTix ID3 Tag Editor."
        '
        'frmChoose
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fileMP3)
        Me.Controls.Add(Me.dirMP3)
        Me.Controls.Add(Me.drvMP3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "frmChoose"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ID3 Editor"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
