Public Class StartTests

    ' The program's visible T, once the program has shown it and waits for input, as a user waits before a click.
    Function Opened(Of T As Form)() As T
        For Waited As Integer = 0 To 100
            Dim Found As T = Application.OpenForms.OfType(Of T).FirstOrDefault()
            If Found IsNot Nothing AndAlso Found.Visible Then
                ' Its message loop raises Idle once the message below and all before it are handled.
                Dim Idle As New Threading.ManualResetEventSlim()
                Dim Raised As EventHandler = Sub() Idle.Set()
                AddHandler Application.Idle, Raised
                Found.BeginInvoke(New MethodInvoker(Sub() Idle.Reset()))
                Idle.Wait(10000)
                RemoveHandler Application.Idle, Raised
                Return Found
            End If
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Sub ProgramStartsAtRegistrationAndRunsOnInMainWindow()
        ' The program's own start (My.Application.Run), on a thread of its own.
        FreshInstall()
        Dim Program As New Threading.Thread(Sub() NorsaZo.My.MyProject.Application.Run(New String() {}))
        Program.SetApartmentState(Threading.ApartmentState.STA)
        Program.IsBackground = True ' a failing test leaves no window that keeps the runner alive
        Program.Start()

        Dim Registration As Form5 = Opened(Of Form5)()
        Assert.Equal("Trials left: 9", Registration.Invoke(Function() Registration.lblTrial.Text))
        Assert.Equal(6, Registration.Invoke(Function() Registration.lblCustRef.Text.Length))
        Registration.Invoke(Sub() Registration.btnCancel.PerformClick())
        Dim Main As Form1 = Opened(Of Form1)()
        Assert.False(Program.Join(500))
        Assert.Equal("PRITALOR File Shredder 1.0 - Unregistered", Main.Invoke(Function() Main.Text))
        Assert.True(Registration.IsDisposed)

        Main.Invoke(Sub() Main.Close())
        Assert.True(Program.Join(10000))
    End Sub

    <Fact>
    Sub EachStartTakesOneTrialAndTheLastLeavesOnlyExit()
        FreshInstall()
        For Left As Integer = 9 To 0 Step -1
            Forms.Form5.Show()
            Assert.Equal(Left, TrialRemain)
            Forms.Form5.Dispose()
        Next
        ' Expired: no start takes the count below zero, and Continue has become Exit.
        Dim Registration As Form5 = Forms.Form5
        Registration.Show()
        Assert.Equal(0, TrialRemain)
        Assert.Equal("Trial expired.", Registration.lblTrial.Text)
        Assert.Equal("Exit", Registration.btnCancel.Text)
        Registration.Dispose()
    End Sub

End Class
