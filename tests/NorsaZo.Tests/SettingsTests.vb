''' <summary>
''' Works the settings dialog, Form2, through InSettings. OK (Button1) stores all three values in
''' the registry, and a restart reads them back into the SETTINGS_ globals. Cancel (Button2) changes
''' neither the globals nor what is stored. The shred after the restart uses the stored algorithm
''' and the stored log choice.
''' </summary>
Public Class SettingsTests

    ' Opens Settings from the main window and lets Change work the dialog.
    Sub InSettings(ByVal Main As Form1, ByVal Change As Action(Of Form2))
        ' Answering's timer hands the modal dialog to Change. Change must close it with Button1 or
        ' Button2, or the click never returns.
        Answering(Sub() Main.cmdSettings.PerformClick(), Sub(f) Change(CType(f, Form2)))
    End Sub

    <Fact>
    Sub OkStoresAllThreeAcrossRestartAndShredUsesStoredAlgorithm()
        Dim Main As Form1 = StartToMainWindow()
        InSettings(Main,
            Sub(Settings)
                ' A first start: Catch errors off, Show Log on, algorithm 0.
                Assert.False(Settings.chkCatchErrors.Checked)
                Assert.True(Settings.chkShowLog.Checked)
                ' The list holds one entry per element of Alg, 13 in all, shown by name.
                Assert.Equal(13, Settings.cmbAlg.Items.Count)
                Assert.Equal("PRITALOR", Settings.cmbAlg.Text)
                Settings.chkCatchErrors.Checked = True
                Settings.chkShowLog.Checked = False
                Settings.cmbAlg.SelectedIndex = 7
                ' Picking an entry puts that algorithm's Description in the label.
                Assert.Equal(Alg(7).Description, Settings.lbAlgDescription.Text)
                Settings.Button1.PerformClick()
            End Sub)

        ' A restart reads them back from the registry.
        Main.Dispose()
        ' The globals are set back to their first-start values, so the check after the restart
        ' proves the values came from the registry.
        SETTINGS_CatchErrors = 0 : SETTINGS_ShowLog = 1 : SETTINGS_AlgorithmUsed = 0
        ' Showing Form5 and pressing Cancel is the program's start. The old main window has been
        ' disposed, so Forms.Form1 gives a new one.
        Forms.Form5.Show()
        Forms.Form5.btnCancel.PerformClick()
        Main = Forms.Form1
        Assert.Equal({1, 0, 7}, {SETTINGS_CatchErrors, SETTINGS_ShowLog, SETTINGS_AlgorithmUsed})
        InSettings(Main,
            Sub(Settings)
                Assert.True(Settings.chkCatchErrors.Checked)
                Assert.False(Settings.chkShowLog.Checked)
                Assert.Equal("German VSITR", Settings.cmbAlg.Text)
                Settings.Button2.PerformClick()
            End Sub)

        ' Shred goes through the chosen PRITALORShredder method, whose passes move the progress bar.
        Dim File1 As String = NewFile(NewFolder(), "a.bin")
        Main.ListView1.Items.Add("a.bin").SubItems.AddRange({"File", "0", File1})
        Dim Progress As Form3 = Forms.Form3
        Dim Messages As List(Of String) = Answering(Sub() Main.cmdShred.PerformClick())
        ' ShowLog is now 0, so one short message takes the place of the totals.
        Assert.Equal({"Files shredded."}, Messages)
        Assert.False(File.Exists(File1))
        ' The per-pass progress bar has moved.
        Assert.True(Progress.ProgressBar.Value > 0)
    End Sub

    <Fact>
    Sub CancelKeepsTheOldValues()
        Dim Main As Form1 = StartToMainWindow()
        InSettings(Main,
            Sub(Settings)
                Settings.chkCatchErrors.Checked = True
                Settings.chkShowLog.Checked = False
                Settings.cmbAlg.SelectedIndex = 12
                Settings.Button2.PerformClick()
            End Sub)
        Assert.Equal({0, 1, 0}, {SETTINGS_CatchErrors, SETTINGS_ShowLog, SETTINGS_AlgorithmUsed})
        SETTINGS_AlgorithmUsed = 5
        ' Nothing was saved, so LoadSettings replaces the 5 with the first-start value of 0.
        LoadSettings()
        Assert.Equal({0, 1, 0}, {SETTINGS_CatchErrors, SETTINGS_ShowLog, SETTINGS_AlgorithmUsed})
    End Sub

End Class
