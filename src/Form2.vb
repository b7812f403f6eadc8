''' <summary>
''' Settings dialog that copies the shared SETTINGS_ globals and the Alg list into its controls when
''' it loads, and writes them back only when the OK button (Button1) is pressed. Each flag is stored
''' as an integer. The chosen algorithm is stored as an index into Alg. Cancel (Button2) closes the
''' form without touching the globals, so edits are discarded. Button3 only shows help text.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RedrawForm()

    End Sub

    Sub RedrawForm()

        ' Only a stored value of exactly 1 checks the box, so 0 or any other number shows it
        ' unchecked.
        If SETTINGS_CatchErrors = 1 Then
            chkCatchErrors.Checked = True
        Else
            chkCatchErrors.Checked = False
        End If

        If SETTINGS_ShowLog = 1 Then
            chkShowLog.Checked = True
        Else
            chkShowLog.Checked = False
        End If

        ' Clearing first keeps repeated redraws from duplicating entries, and adding in Alg order
        ' makes combo index i match Alg(i).
        cmbAlg.Items.Clear()
        For i As Integer = 0 To CountAlg - 1
            cmbAlg.Items.Add(Alg(i).Name)
        Next
        ' Setting the index fires SelectedIndexChanged, which fills the description label for the
        ' stored algorithm.
        cmbAlg.SelectedIndex = SETTINGS_AlgorithmUsed

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'close
        Me.Close()
    End Sub

    Private Sub cmbAlg_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAlg.SelectedIndexChanged

        lbAlgDescription.Text = Alg(cmbAlg.SelectedIndex).Description

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Checkboxes are turned back into 1 or 0, matching the test RedrawForm uses.
        If chkCatchErrors.Checked = True Then
            SETTINGS_CatchErrors = 1
        Else
            SETTINGS_CatchErrors = 0
        End If
        If chkShowLog.Checked = True Then
            SETTINGS_ShowLog = 1
        Else
            SETTINGS_ShowLog = 0
        End If

        SETTINGS_AlgorithmUsed = cmbAlg.SelectedIndex
        ' Saved only after every global is updated, so the stored settings match the dialog.
        SaveSettings()
        Me.Close()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim st As String
        st = "Program settings:"
        st = st & vbCrLf & "Catch errors in message box (not recommended) - When shredding a file if there is an error the PRITALOR File Shredder will pause the operation and will pop up a message box. We do not recommend using this option if you do not stay near the pc during the operation. In any case, if a file cannot be shredded, at the end of the operation all erors will be posted in a list."
        st = st & vbCrLf & "Show Log - Brings a message box when the shredding operation is done with a little summary."
        st = st & vbCrLf
        st = st & vbCrLf & "Algorithms:"
        st = st & vbCrLf & "In this tab you can choose the algorithm you want to use. The more passes an algorithm has, the more time will spend to erase a file but will be more secure."
        st = st & vbCrLf
        st = st & vbCrLf & "To save the changes you must press the 'OK' button, if you press 'Cancel' the changes will not be saved."
        MsgBox(st, vbInformation, "PRITALOR File Shredder Help...")

    End Sub

End Class
