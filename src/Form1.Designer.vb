<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.cmdShred = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.panelMenu = New System.Windows.Forms.Panel
        Me.SubPanel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.cmdAbout = New System.Windows.Forms.Button
        Me.cmdSettings = New System.Windows.Forms.Button
        Me.SubPanel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdAddFile = New System.Windows.Forms.Button
        Me.cmdAddFolder = New System.Windows.Forms.Button
        Me.cmdRemoveAll = New System.Windows.Forms.Button
        Me.cmdRemoveItem = New System.Windows.Forms.Button
        Me.panelTitle = New System.Windows.Forms.Panel
        Me.picLogo = New System.Windows.Forms.PictureBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.fileName = New System.Windows.Forms.ColumnHeader
        Me.fileType = New System.Windows.Forms.ColumnHeader
        Me.fileSize = New System.Windows.Forms.ColumnHeader
        Me.filePath = New System.Windows.Forms.ColumnHeader
        Me.ErrorFiles = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.panelMenu.SuspendLayout()
        Me.SubPanel2.SuspendLayout()
        Me.SubPanel1.SuspendLayout()
        Me.panelTitle.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cmdShred
        '
        Me.cmdShred.Location = New System.Drawing.Point(157, 355)
        Me.cmdShred.Name = "cmdShred"
        Me.cmdShred.Size = New System.Drawing.Size(595, 42)
        Me.cmdShred.TabIndex = 8
        Me.cmdShred.Text = "Shred files..."
        Me.cmdShred.UseVisualStyleBackColor = True
        '
        'panelMenu
        '
        Me.panelMenu.BackColor = System.Drawing.Color.Silver
        Me.panelMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelMenu.Controls.Add(Me.SubPanel2)
        Me.panelMenu.Controls.Add(Me.SubPanel1)
        Me.panelMenu.Location = New System.Drawing.Point(10, 84)
        Me.panelMenu.Name = "panelMenu"
        Me.panelMenu.Size = New System.Drawing.Size(143, 313)
        Me.panelMenu.TabIndex = 12
        '
        'SubPanel2
        '
        Me.SubPanel2.BackColor = System.Drawing.Color.White
        Me.SubPanel2.Controls.Add(Me.Label2)
        Me.SubPanel2.Controls.Add(Me.cmdHelp)
        Me.SubPanel2.Controls.Add(Me.cmdAbout)
        Me.SubPanel2.Controls.Add(Me.cmdSettings)
        Me.SubPanel2.Location = New System.Drawing.Point(3, 174)
        Me.SubPanel2.Name = "SubPanel2"
        Me.SubPanel2.Size = New System.Drawing.Size(135, 133)
        Me.SubPanel2.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 24)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Options"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdHelp
        '
        Me.cmdHelp.Location = New System.Drawing.Point(3, 101)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(129, 25)
        Me.cmdHelp.TabIndex = 7
        Me.cmdHelp.Text = "Help"
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'cmdAbout
        '
        Me.cmdAbout.Location = New System.Drawing.Point(3, 70)
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(129, 25)
        Me.cmdAbout.TabIndex = 6
        Me.cmdAbout.Text = "About"
        Me.cmdAbout.UseVisualStyleBackColor = True
        '
        'cmdSettings
        '
        Me.cmdSettings.Location = New System.Drawing.Point(3, 39)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(129, 25)
        Me.cmdSettings.TabIndex = 5
        Me.cmdSettings.Text = "Settings"
        Me.cmdSettings.UseVisualStyleBackColor = True
        '
        'SubPanel1
        '
        Me.SubPanel1.BackColor = System.Drawing.Color.White
        Me.SubPanel1.Controls.Add(Me.Label1)
        Me.SubPanel1.Controls.Add(Me.cmdAddFile)
        Me.SubPanel1.Controls.Add(Me.cmdAddFolder)
        Me.SubPanel1.Controls.Add(Me.cmdRemoveAll)
        Me.SubPanel1.Controls.Add(Me.cmdRemoveItem)
        Me.SubPanel1.Location = New System.Drawing.Point(3, 3)
        Me.SubPanel1.Name = "SubPanel1"
        Me.SubPanel1.Size = New System.Drawing.Size(135, 165)
        Me.SubPanel1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 24)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Files and Folders"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAddFile
        '
        Me.cmdAddFile.Location = New System.Drawing.Point(3, 39)
        Me.cmdAddFile.Name = "cmdAddFile"
        Me.cmdAddFile.Size = New System.Drawing.Size(129, 25)
        Me.cmdAddFile.TabIndex = 1
        Me.cmdAddFile.Text = "Add File"
        Me.cmdAddFile.UseVisualStyleBackColor = True
        '
        'cmdAddFolder
        '
        Me.cmdAddFolder.Location = New System.Drawing.Point(3, 70)
        Me.cmdAddFolder.Name = "cmdAddFolder"
        Me.cmdAddFolder.Size = New System.Drawing.Size(129, 25)
        Me.cmdAddFolder.TabIndex = 2
        Me.cmdAddFolder.Text = "Add Folder"
        Me.cmdAddFolder.UseVisualStyleBackColor = True
        '
        'cmdRemoveAll
        '
        Me.cmdRemoveAll.Location = New System.Drawing.Point(3, 132)
        Me.cmdRemoveAll.Name = "cmdRemoveAll"
        Me.cmdRemoveAll.Size = New System.Drawing.Size(129, 25)
        Me.cmdRemoveAll.TabIndex = 4
        Me.cmdRemoveAll.Text = "Remove All"
        Me.cmdRemoveAll.UseVisualStyleBackColor = True
        '
        'cmdRemoveItem
        '
        Me.cmdRemoveItem.Location = New System.Drawing.Point(3, 101)
        Me.cmdRemoveItem.Name = "cmdRemoveItem"
        Me.cmdRemoveItem.Size = New System.Drawing.Size(129, 25)
        Me.cmdRemoveItem.TabIndex = 3
        Me.cmdRemoveItem.Text = "Remove"
        Me.cmdRemoveItem.UseVisualStyleBackColor = True
        '
        'panelTitle
        '
        Me.panelTitle.Controls.Add(Me.picLogo)
        Me.panelTitle.Controls.Add(Me.cmdExit)
        Me.panelTitle.Controls.Add(Me.Label3)
        Me.panelTitle.Location = New System.Drawing.Point(10, 12)
        Me.panelTitle.Name = "panelTitle"
        Me.panelTitle.Size = New System.Drawing.Size(742, 66)
        Me.panelTitle.TabIndex = 13
        '
        'picLogo
        '
        Me.picLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(7, -1)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(62, 64)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabIndex = 10
        Me.picLogo.TabStop = False
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(649, 21)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(93, 25)
        Me.cmdExit.TabIndex = 9
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(142, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(205, 26)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "PRITALOR File Shredder"
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.fileName, Me.fileType, Me.fileSize, Me.filePath})
        Me.ListView1.Location = New System.Drawing.Point(157, 84)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(595, 269)
        Me.ListView1.TabIndex = 10
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'fileName
        '
        Me.fileName.Text = "Name"
        Me.fileName.Width = 130
        '
        'fileType
        '
        Me.fileType.Text = "Type"
        Me.fileType.Width = 97
        '
        'fileSize
        '
        Me.fileSize.Text = "Size (MB)"
        Me.fileSize.Width = 96
        '
        'filePath
        '
        Me.filePath.Text = "Path"
        Me.filePath.Width = 264
        '
        'ErrorFiles
        '
        Me.ErrorFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ErrorFiles.Location = New System.Drawing.Point(186, 203)
        Me.ErrorFiles.Name = "ErrorFiles"
        Me.ErrorFiles.Size = New System.Drawing.Size(516, 99)
        Me.ErrorFiles.TabIndex = 15
        Me.ErrorFiles.UseCompatibleStateImageBehavior = False
        Me.ErrorFiles.View = System.Windows.Forms.View.Details
        Me.ErrorFiles.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 130
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Type"
        Me.ColumnHeader2.Width = 97
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Size"
        Me.ColumnHeader3.Width = 96
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Path"
        Me.ColumnHeader4.Width = 100
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(764, 404)
        Me.Controls.Add(Me.ErrorFiles)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.panelTitle)
        Me.Controls.Add(Me.panelMenu)
        Me.Controls.Add(Me.cmdShred)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRITALOR File Shredder"
        Me.panelMenu.ResumeLayout(False)
        Me.SubPanel2.ResumeLayout(False)
        Me.SubPanel1.ResumeLayout(False)
        Me.panelTitle.ResumeLayout(False)
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdShred As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents panelMenu As System.Windows.Forms.Panel
    Friend WithEvents SubPanel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdAddFile As System.Windows.Forms.Button
    Friend WithEvents cmdAddFolder As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveAll As System.Windows.Forms.Button
    Friend WithEvents cmdRemoveItem As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SubPanel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents cmdAbout As System.Windows.Forms.Button
    Friend WithEvents cmdSettings As System.Windows.Forms.Button
    Friend WithEvents panelTitle As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents fileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents fileType As System.Windows.Forms.ColumnHeader
    Friend WithEvents fileSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents filePath As System.Windows.Forms.ColumnHeader
    Friend WithEvents ErrorFiles As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox

End Class
