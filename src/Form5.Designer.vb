<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.txtSK4 = New System.Windows.Forms.TextBox
        Me.txtSK3 = New System.Windows.Forms.TextBox
        Me.txtSK2 = New System.Windows.Forms.TextBox
        Me.txtSK1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCustRef = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnBuy = New System.Windows.Forms.Button
        Me.lblTrial = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(47, 287)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 33)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Continue"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnRegister
        '
        Me.btnRegister.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnRegister.Location = New System.Drawing.Point(165, 287)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(112, 33)
        Me.btnRegister.TabIndex = 6
        Me.btnRegister.Text = "Register"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'txtSK4
        '
        Me.txtSK4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSK4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSK4.Location = New System.Drawing.Point(308, 197)
        Me.txtSK4.MaxLength = 10
        Me.txtSK4.Name = "txtSK4"
        Me.txtSK4.Size = New System.Drawing.Size(81, 22)
        Me.txtSK4.TabIndex = 4
        '
        'txtSK3
        '
        Me.txtSK3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSK3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSK3.Location = New System.Drawing.Point(221, 197)
        Me.txtSK3.MaxLength = 10
        Me.txtSK3.Name = "txtSK3"
        Me.txtSK3.Size = New System.Drawing.Size(81, 22)
        Me.txtSK3.TabIndex = 3
        '
        'txtSK2
        '
        Me.txtSK2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSK2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSK2.Location = New System.Drawing.Point(134, 197)
        Me.txtSK2.MaxLength = 10
        Me.txtSK2.Name = "txtSK2"
        Me.txtSK2.Size = New System.Drawing.Size(81, 22)
        Me.txtSK2.TabIndex = 2
        '
        'txtSK1
        '
        Me.txtSK1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSK1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtSK1.Location = New System.Drawing.Point(47, 197)
        Me.txtSK1.MaxLength = 20
        Me.txtSK1.Name = "txtSK1"
        Me.txtSK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSK1.Size = New System.Drawing.Size(81, 22)
        Me.txtSK1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(44, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(318, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Enter your Serial Key below to register your software:"
        '
        'lblCustRef
        '
        Me.lblCustRef.AutoSize = True
        Me.lblCustRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCustRef.ForeColor = System.Drawing.Color.SeaGreen
        Me.lblCustRef.Location = New System.Drawing.Point(218, 116)
        Me.lblCustRef.Name = "lblCustRef"
        Me.lblCustRef.Size = New System.Drawing.Size(0, 16)
        Me.lblCustRef.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(44, 116)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Customer Reference:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(34, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(392, 81)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "In order to use this software you need to contact PRITALOR Soft and quote the referenc" & _
            "e below upon which you will be given a Serial Key, which you can enter below to " & _
            "register your software."
        '
        'btnBuy
        '
        Me.btnBuy.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnBuy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btnBuy.Location = New System.Drawing.Point(283, 287)
        Me.btnBuy.Name = "btnBuy"
        Me.btnBuy.Size = New System.Drawing.Size(112, 33)
        Me.btnBuy.TabIndex = 7
        Me.btnBuy.Text = "Buy"
        Me.btnBuy.UseVisualStyleBackColor = True
        '
        'lblTrial
        '
        Me.lblTrial.AutoSize = True
        Me.lblTrial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblTrial.Location = New System.Drawing.Point(44, 238)
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(57, 16)
        Me.lblTrial.TabIndex = 21
        Me.lblTrial.Text = "lblTrial"
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 332)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblTrial)
        Me.Controls.Add(Me.btnBuy)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.txtSK4)
        Me.Controls.Add(Me.txtSK3)
        Me.Controls.Add(Me.txtSK2)
        Me.Controls.Add(Me.txtSK1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblCustRef)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PRITALOR File Shredder Registration Form"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents txtSK4 As System.Windows.Forms.TextBox
    Friend WithEvents txtSK3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSK2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSK1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblCustRef As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBuy As System.Windows.Forms.Button
    Friend WithEvents lblTrial As System.Windows.Forms.Label
End Class
