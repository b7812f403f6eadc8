<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.lbAboutProductName = New System.Windows.Forms.Label
        Me.lbLink = New System.Windows.Forms.LinkLabel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lbAboutProductVersion = New System.Windows.Forms.Label
        Me.lbAboutPRITALOR = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbReg = New System.Windows.Forms.Label
        Me.btnBuy = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbAboutProductName
        '
        Me.lbAboutProductName.AutoSize = True
        Me.lbAboutProductName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbAboutProductName.Location = New System.Drawing.Point(12, 18)
        Me.lbAboutProductName.Name = "lbAboutProductName"
        Me.lbAboutProductName.Size = New System.Drawing.Size(155, 16)
        Me.lbAboutProductName.TabIndex = 0
        Me.lbAboutProductName.Text = "lbAboutProductName"
        '
        'lbLink
        '
        Me.lbLink.AutoSize = True
        Me.lbLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbLink.Location = New System.Drawing.Point(12, 145)
        Me.lbLink.Name = "lbLink"
        Me.lbLink.Size = New System.Drawing.Size(40, 15)
        Me.lbLink.TabIndex = 1
        Me.lbLink.TabStop = True
        Me.lbLink.Text = "lbLink"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(325, 142)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lbAboutProductVersion
        '
        Me.lbAboutProductVersion.AutoSize = True
        Me.lbAboutProductVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbAboutProductVersion.Location = New System.Drawing.Point(12, 48)
        Me.lbAboutProductVersion.Name = "lbAboutProductVersion"
        Me.lbAboutProductVersion.Size = New System.Drawing.Size(146, 16)
        Me.lbAboutProductVersion.TabIndex = 3
        Me.lbAboutProductVersion.Text = "lbAboutProductVersion"
        '
        'lbAboutPRITALOR
        '
        Me.lbAboutPRITALOR.AutoSize = True
        Me.lbAboutPRITALOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbAboutPRITALOR.Location = New System.Drawing.Point(12, 73)
        Me.lbAboutPRITALOR.Name = "lbAboutPRITALOR"
        Me.lbAboutPRITALOR.Size = New System.Drawing.Size(80, 16)
        Me.lbAboutPRITALOR.TabIndex = 4
        Me.lbAboutPRITALOR.Text = "lbAboutPRITALOR"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(287, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(113, 118)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'lbReg
        '
        Me.lbReg.AutoSize = True
        Me.lbReg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbReg.ForeColor = System.Drawing.Color.Red
        Me.lbReg.Location = New System.Drawing.Point(12, 109)
        Me.lbReg.Name = "lbReg"
        Me.lbReg.Size = New System.Drawing.Size(51, 18)
        Me.lbReg.TabIndex = 6
        Me.lbReg.Text = "Label1"
        '
        'btnBuy
        '
        Me.btnBuy.Location = New System.Drawing.Point(244, 142)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(75, 23)
        Me.btnBuy.TabIndex = 7
        Me.btnBuy.Text = "Buy"
        Me.btnBuy.UseVisualStyleBackColor = True
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 177)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.lbReg)
        Me.Controls.Add(Me.lbAboutPRITALOR)
        Me.Controls.Add(Me.lbAboutProductVersion)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lbLink)
        Me.Controls.Add(Me.lbAboutProductName)
        Me.Controls.Add(Me.PictureBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About PRITALOR File Shredder"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbAboutProductName As System.Windows.Forms.Label
    Friend WithEvents lbLink As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lbAboutProductVersion As System.Windows.Forms.Label
    Friend WithEvents lbAboutPRITALOR As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbReg As System.Windows.Forms.Label
    Friend WithEvents btnBuy As System.Windows.Forms.Button
End Class
