Imports System.Diagnostics

Public Class StartTests

    <Fact>
    Sub ProgramStartsAtRegistrationWindowAndCountsTrialDown()
        ' The program itself, as its users start it, on a fresh registry of its own.
        Dim Registry As String = NewFolder()
        Dim Info As New ProcessStartInfo("mono", """" & GetType(Form1).Assembly.Location & """") With {.UseShellExecute = False}
        Info.EnvironmentVariables("MONO_REGISTRY_PATH") = Registry
        Dim Values As String = Path.Combine(Registry, "Users", ".default", "software", "r101", "values.xml")
        Using Program As Process = Process.Start(Info)
            Try
                Dim Waited As Integer = 0
                Do Until File.Exists(Values) AndAlso File.ReadAllText(Values).Contains(encodeReg("9")) OrElse Waited > 30000
                    Threading.Thread.Sleep(200)
                    Waited += 200
                Loop
                Assert.Contains(encodeReg("9"), File.ReadAllText(Values))
                Threading.Thread.Sleep(1000)
                Assert.False(Program.HasExited)
            Finally
                Program.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub ContinueOpensUnregisteredMainWindowAndClosesRegistration()
        FreshInstall()
        Dim Registration As Form5 = Forms.Form5
        Registration.Show()
        Assert.Equal("Trials left: 9", Registration.lblTrial.Text)
        Assert.Equal(6, Registration.lblCustRef.Text.Length)
        Assert.Equal("Continue", Registration.btnCancel.Text)

        Registration.btnCancel.PerformClick()

        Assert.True(Forms.Form1.Visible)
        Assert.Equal("PRITALOR File Shredder 1.0 - Unregistered", Forms.Form1.Text)
        Assert.True(Registration.IsDisposed)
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
