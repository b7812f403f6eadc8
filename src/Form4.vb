Public Class Form4

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbAboutProductName.Text = "PRITALOR File Shredder"
        lbAboutProductVersion.Text = "Version: 1.0"
        lbAboutPRITALOR.Text = "Copyright 2009 - PRITALOR Soft"
        lbLink.Text = "Visit PRITALOR Soft online"

        ' AppStatus must already be set when this form loads. Any value other than UNREG counts as
        ' registered, which hides the status label and leaves the buy button visible but disabled.
        If AppStatus = RegStatusArray.UNREG Then
            lbReg.Text = "This product is Unregistered"
            btnBuy.Visible = True
            btnBuy.Enabled = True
        Else
            lbReg.Text = "This product is Registered"
            lbReg.Visible = False
            btnBuy.Visible = True
            btnBuy.Enabled = False
        End If
    End Sub

    Private Sub lbLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbLink.LinkClicked
        OpenPage("http://www.rvlsoft.example")
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handler opens the same page as the buy button on Form5.
    ''' </summary>
    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        OpenPage("http://www.rvlsoft.example/norsazo.html")
    End Sub
End Class
