''' <summary>
''' Checks PRITALORShredder's shared Abandon and Pause flags. Each flag is set from the Process
''' event at the first report, Current 0, and the test then watches the Canceled and Finish events
''' and the file itself.
''' </summary>
Public Class ShredderTests

    <Fact>
    Sub AbandonCancelsAndKeepsTheFile_PauseHoldsTheWipe()
        Dim File1 As String = NewFile(NewFolder(), "kept")
        Dim Events As New List(Of String)
        Dim Shredder As New PRITALORShredder(File1)
        ' Abandon is shared by every shredder, hence the reset in Finally; if left set, it would
        ' cancel every later wipe.
        AddHandler Shredder.Process, Sub(Current) If Current = 0 Then PRITALORShredder.Abandon = True
        AddHandler Shredder.Canceled, Sub() Events.Add("Canceled")
        AddHandler Shredder.Finish, Sub() Events.Add("Finish")
        AddHandler Shredder.ErrorProcess, Sub(p) Events.Add("Error")
        Try
            Shredder.US_Air_Force_5020(File1)
        Finally
            PRITALORShredder.Abandon = False
        End Try
        Assert.Equal({"Canceled"}, Events)
        ' The wipe was cancelled before its first write, so the file still holds NewFile's 3000
        ' bytes of 7.
        Assert.Equal(Enumerable.Repeat(CByte(7), 3000), File.ReadAllBytes(File1))

        ' Paused at the first report, the wipe waits until the message pump clears Pause.
        Events.Clear()
        ' A form Timer ticks on this thread, so it fires only while the paused wipe keeps pumping
        ' messages.
        Dim Release As New Timer With {.Interval = 300}
        AddHandler Release.Tick,
            Sub()
                Release.Stop()
                Events.Add(If(File.Exists(File1), "Held", "Gone"))
                PRITALORShredder.Pause = False
            End Sub
        Shredder = New PRITALORShredder(File1)
        AddHandler Shredder.Process,
            Sub(Current)
                If Current = 0 Then
                    PRITALORShredder.Pause = True
                    Release.Start()
                End If
            End Sub
        AddHandler Shredder.Finish, Sub() Events.Add("Finish")
        Shredder.German_VSITR(File1)
        ' "Held" coming before "Finish" shows that the wipe waited for Pause to clear.
        Assert.Equal({"Held", "Finish"}, Events)
        Assert.False(File.Exists(File1))
    End Sub

End Class
