''' <summary>
''' On load, initialises the licensing routine, shows the trials left, and either shows Form1 at
''' once or keeps this registration form open. It sets the shared AppStatus that Form4 reads later.
''' Registering joins the four key boxes and passes them to RVLSL.Register, and success sets
''' AppStatus to REG and shows Form1.
''' </summary>
Public Class Form5

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This call runs before TrialRemain and RVLSL are read below.
        Call InitPRITALORSoftLock()

        ' A count of zero or below shows the expired text; for example, 3 shows "Trials left: 3".
        If (TrialRemain > 0) Then
            lblTrial.Text = "Trials left: " & TrialRemain
        Else
            lblTrial.Text = "Trial expired."
        End If

        If RVLSL.isRegistered Then
            AppStatus = RegStatusArray.REG
            Form1.Show()
        Else
            ' Only a count of exactly zero turns Cancel into Exit, and btnCancel_Click ends the
            ' program for that same value.
            If (TrialRemain = 0) Then
                btnCancel.Text = "Exit"
            Else
                btnCancel.Enabled = True
            End If

            AppStatus = RegStatusArray.UNREG
            lblCustRef.Text = RVLSL.Reference
            Me.Show()
        End If
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' The four parts are joined with no separator, so AB, CD, EF and GH give ABCDEFGH.
        Dim RegIt As Boolean = RVLSL.Register(txtSK1.Text & txtSK2.Text & txtSK3.Text & txtSK4.Text)

        If RegIt = True Then
            MsgBox("Software successfully registered. Thank You!")
            AppStatus = RegStatusArray.REG
            ' This form is neither hidden nor closed here, so it stays open alongside Form1.
            Form1.Show()
        Else
            MsgBox("There was an error registering your software" & Chr(13) & Chr(10) & "Make sure you have quoted the correct reference to" & Chr(13) & Chr(10) & "the program's vendor and obtained the correct Serial Key.")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' End stops the whole process at once.
        If (TrialRemain = 0) Then
            End
        Else
            Form1.Show()
        End If
    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        OpenPage("http://www.rvlsoft.example/norsazo.html")
    End Sub
End Class
