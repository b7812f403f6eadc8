''' <summary>
''' Checks the registration window, Form5, which works through PRITALORSoftLock. Any key is refused
''' with one error box and the status stays UNREG. Form5's Buy button, About's Buy button and
''' About's link each hand a page to OpenPage.
''' </summary>
Public Class RegistrationTests

    <Fact>
    Sub RegisterRefusesTheKeyAndProgramStaysUnregistered()
        FreshInstall()
        Dim Registration As Form5 = Forms.Form5
        Registration.Show()
        ' Register refuses every key, so the text in the four boxes does not matter.
        Registration.txtSK1.Text = "ABCDE"
        Registration.txtSK2.Text = "FGHIJ"
        Registration.txtSK3.Text = "KLMNO"
        Registration.txtSK4.Text = "PQRST"

        Dim Messages As List(Of String) = Answering(Sub() Registration.btnRegister.PerformClick())

        Assert.Single(Messages)
        Assert.StartsWith("There was an error registering your software", Messages(0))
        Assert.Equal(RegStatusArray.UNREG, AppStatus)
        ' Cancel goes on to the main window, whose title shows the unregistered status.
        Registration.btnCancel.PerformClick()
        Assert.Equal("PRITALOR File Shredder 1.0 - Unregistered", Forms.Form1.Text)
    End Sub

    <Fact>
    Sub BuyAndLinkHandTheVendorsPagesToTheOpener()
        Dim Log As String = Path.Combine(NewFolder(), "opened")
        ' The variable is set before any page opens, so every opener process started by OpenPage
        ' inherits it.
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", Log)
        Dim Main As Form1 = StartToMainWindow()
        Forms.Form5.Show()
        ' Three pages open in all, one from Form5 and two from About, and two of the three are the
        ' same page.
        Forms.Form5.btnBuy.PerformClick()
        Answering(Sub() Main.cmdAbout.PerformClick(),
                  Sub(About As Form)
                      Forms.Form4.btnBuy.PerformClick()
                      Raise(Forms.Form4.lbLink, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Forms.Form4.lbLink.Links(0)))
                      About.Close()
                  End Sub)

        Dim Waited As Integer = 0
        ' AndAlso binds before OrElse. The loop stops at three logged lines or after about 10
        ' seconds, and in the second case the assertion then fails.
        Do Until File.Exists(Log) AndAlso File.ReadAllLines(Log).Length = 3 OrElse Waited > 10000
            Threading.Thread.Sleep(100)
            Waited += 100
        Loop
        ' Each opener runs on its own, so they may finish in any order.
        Assert.Equal({"http://www.rvlsoft.example", "http://www.rvlsoft.example/norsazo.html", "http://www.rvlsoft.example/norsazo.html"}, File.ReadAllLines(Log).OrderBy(Function(Line) Line))
    End Sub

End Class
