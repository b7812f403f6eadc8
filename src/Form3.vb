''' <summary>
''' Shows the wait cursor over this form as soon as it loads.
''' </summary>
Class Form3


    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
    End Sub
End Class
