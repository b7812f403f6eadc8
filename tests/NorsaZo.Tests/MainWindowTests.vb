''' <summary>
''' Drives the main window, Form1, through the helpers in Ui. StartToMainWindow clears what was
''' stored and passes the registration window. Answering presses a button while its timer answers
''' each modal dialog and records every message box text. Rows turns each list row into
''' name|type|size|path. The tests add, remove and lay out rows, shred files and folder trees, retry
''' what could not be wiped, run every algorithm through EraseFile, and open Help and About. They
''' set the shared SETTINGS_ globals wherever a case depends on them, and the assembly runs one test
''' at a time because those globals and the registry are shared.
''' </summary>
Public Class MainWindowTests

    ' Types a path into a file dialog's name box and presses Open.
    Sub TypePath(ByVal Dialog As Form, ByVal Path As String)
        ' Assumes the dialog opens with focus in its file name box and that its accept button is
        ' Open. The path is absolute, so the dialog's current folder makes no difference.
        Dialog.ActiveControl.Text = Path
        CType(Dialog.AcceptButton, Button).PerformClick()
    End Sub

    <Fact>
    Sub AddFileAddsNameTypeSizeAndPath()
        Dim Main As Form1 = StartToMainWindow()
        ' The size column is expected to read "2" for 250000 bytes, which is the form's own
        ' rendering of the length, not a byte count.
        Dim File1 As String = NewFile(NewFolder(), "big.bin", 250000)
        Answering(Sub() Main.cmdAddFile.PerformClick(), Sub(f) TypePath(f, File1))
        Assert.Equal({"big.bin|File|2|" & File1}, Rows(Main.ListView1))
    End Sub

    <Fact>
    Sub AddFolderAddsFolderRow()
        Dim Main As Form1 = StartToMainWindow()
        Dim Folder As String = NewFolder()
        ' The folder is set before the click, so the answer only has to close the dialog with OK.
        ' Folder rows take the last path segment as name and N/A as size.
        Main.FolderBrowserDialog1.SelectedPath = Folder
        Answering(Sub() Main.cmdAddFolder.PerformClick(), Sub(f) f.DialogResult = DialogResult.OK)
        Assert.Equal({Path.GetFileName(Folder) & "|Folder|N/A|" & Folder}, Rows(Main.ListView1))
    End Sub

    <Fact>
    Sub RemoveTakesTheSelectedRowAndRemoveAllClears()
        Dim Main As Form1 = StartToMainWindow()
        For Each Name As String In {"a", "b", "c"}
            ' Rows are added straight to the list. Removing never touches the disk, so these /tmp
            ' paths need not exist.
            Main.ListView1.Items.Add(Name).SubItems.AddRange({"File", "0", "/tmp/" & Name})
        Next
        Main.ListView1.Items(1).Selected = True
        Main.cmdRemoveItem.PerformClick()
        Assert.Equal({"a|File|0|/tmp/a", "c|File|0|/tmp/c"}, Rows(Main.ListView1))
        Main.cmdRemoveAll.PerformClick()
        Assert.Empty(Main.ListView1.Items)
    End Sub

    <Fact>
    Sub ResizeKeepsMinimumAndHeadersCollapsePanels()
        Dim Main As Form1 = StartToMainWindow()
        ' 300x200 is below the window's minimum, so the window is held at 600x440.
        Main.Size = New Drawing.Size(300, 200)
        Assert.Equal(New Drawing.Size(600, 440), Main.Size)
        Main.Size = New Drawing.Size(900, 700)
        ' At 900x700 the list keeps a margin of 28 on the right and 90 below, and the shred button
        ' sits 88 above the bottom edge.
        Assert.Equal(900 - Main.ListView1.Left - 28, Main.ListView1.Width)
        Assert.Equal(700 - Main.ListView1.Top - 90, Main.ListView1.Height)
        Assert.Equal(700 - 88, Main.cmdShred.Top)
        Assert.Equal(900 - Main.cmdShred.Left - 28, Main.cmdShred.Width)

        ' Raise calls the protected OnClick, so the label's click handler runs as it would for a
        ' mouse click. The first click folds SubPanel1 to 24 and pulls SubPanel2 up to 33, keeping
        ' the gap of 9; the second click restores 165 and 174.
        Raise(Main.Label1, "OnClick", EventArgs.Empty)
        Assert.Equal({24, 33}, {Main.SubPanel1.Height, Main.SubPanel2.Top})
        Raise(Main.Label1, "OnClick", EventArgs.Empty)
        Assert.Equal({165, 174}, {Main.SubPanel1.Height, Main.SubPanel2.Top})
        ' Label2 toggles SubPanel2 between 24 and 133 in the same way.
        Raise(Main.Label2, "OnClick", EventArgs.Empty)
        Assert.Equal(24, Main.SubPanel2.Height)
        Raise(Main.Label2, "OnClick", EventArgs.Empty)
        Assert.Equal(133, Main.SubPanel2.Height)
    End Sub

    <Fact>
    Sub ShredWipesFilesAndWholeFolderTreesAndLogsCounts()
        Dim Main As Form1 = StartToMainWindow()
        ' Expected totals: the files a, b, x, y and z make 5, and the folders tree, sub1, sub2 and
        ' empty make 4. Top itself is not listed, so only its contents go.
        Dim Top As String = NewFolder()
        Dim Tree As String = Path.Combine(Top, "tree")
        Directory.CreateDirectory(Path.Combine(Tree, "sub1", "sub2"))
        Directory.CreateDirectory(Path.Combine(Tree, "empty"))
        NewFile(Tree, "x")
        NewFile(Path.Combine(Tree, "sub1"), "y")
        NewFile(Path.Combine(Tree, "sub1", "sub2"), "z")
        For Each Name As String In {"a", "b"}
            Main.ListView1.Items.Add(Name).SubItems.AddRange({"File", "0", NewFile(Top, Name)})
        Next
        Main.ListView1.Items.Add("tree").SubItems.AddRange({"Folder", "N/A", Tree})
        ' Form3's default instance is taken before the shred so that its total bar can be read
        ' afterwards.
        Dim Progress As Form3 = Forms.Form3

        ' Clicking the logo runs the same shred as cmdShred. Only the summary box opens, so no
        ' Answer is needed.
        Dim Messages As List(Of String) = Answering(Sub() Raise(Main.picLogo, "OnClick", EventArgs.Empty))

        Assert.Equal({"Total files removed: 5 from 5" & vbCrLf & "Total folders removed: 4"}, Messages)
        Assert.Empty(Directory.GetFileSystemEntries(Top))
        Assert.Empty(Main.ListView1.Items)
        ' The total bar counts files, not folders: 5 of 5.
        Assert.Equal({5, 5}, {Progress.ProgressBarTotal.Maximum, Progress.ProgressBarTotal.Value})
    End Sub

    <Fact>
    Sub WhatCannotBeWipedStaysInTheListForAnotherTry()
        Dim Main As Form1 = StartToMainWindow()
        ' With CatchErrors at 1, each failure shows its own message box and the shred goes on.
        SETTINGS_CatchErrors = 1
        Dim Tree As String = NewFolder()
        NewFile(Tree, "free")
        Dim Held As String = NewFile(Tree, "held")
        Main.ListView1.Items.Add("tree").SubItems.AddRange({"Folder", "N/A", Tree})

        ' FileShare.None keeps the shredder from opening held while the lock lasts. The folder
        ' then cannot be removed either, because held is still in it.
        Using Lock As New FileStream(Held, FileMode.Open, FileAccess.Read, FileShare.None)
            Dim Messages As List(Of String) = Answering(Sub() Main.cmdShred.PerformClick())
            Assert.Equal({"Error when shredding file: " & Held & vbCrLf & "The process will continue normally !",
                          "Error when shredding folder: " & Tree & vbCrLf & "The process will continue normally !",
                          "Some files/folders could not been deleted. You cand find them in the list. Please verify that this items are not used by any other program and try again.",
                          "Total files removed: 1 from 2" & vbCrLf & "Total folders removed: 0"}, Messages)
            ' The held file comes back as a row of its own and the folder row is rebuilt, while
            ' ErrorFiles ends empty.
            Assert.Equal({"held|File|0|" & Held, Path.GetFileName(Tree) & "|Folder|N/A|" & Tree}, Rows(Main.ListView1))
            Assert.Empty(Main.ErrorFiles.Items)
        End Using

        ' Both rows go again: the folder row walks the folder, the file row finds its file gone.
        SETTINGS_CatchErrors = 0
        Dim Retry As List(Of String) = Answering(Sub() Main.cmdShred.PerformClick())
        Assert.False(Directory.Exists(Tree))
        ' Only the summary is checked, because the file row whose file is gone stays in the list
        ' and brings the not-deleted notice before it.
        Assert.Equal("Total files removed: 1 from 2" & vbCrLf & "Total folders removed: 1", Retry.Last())
    End Sub

    <Fact>
    Sub ItemsGoneBeforeTheShredStayInTheListForEveryKindOfMethod()
        Dim Main As Form1 = StartToMainWindow()
        Dim Folder As String = NewFolder()
        Dim GoneFile As String = Path.Combine(Folder, "gone")
        Dim GoneFolder As String = Path.Combine(Folder, "lost")
        ' Method 0 overwrites with text and method 1 writes byte passes, so both code paths must
        ' leave missing items listed.
        For Each Algorithm As Integer In {0, 1}
            SETTINGS_AlgorithmUsed = Algorithm
            Main.ListView1.Items.Add("gone").SubItems.AddRange({"File", "0", GoneFile})
            Main.ListView1.Items.Add("lost").SubItems.AddRange({"Folder", "N/A", GoneFolder})
            Main.ListView1.Items.Add("here").SubItems.AddRange({"File", "0", NewFile(Folder, "here")})
            Dim Messages As List(Of String) = Answering(Sub() Main.cmdShred.PerformClick())
            Assert.Equal({"Some files/folders could not been deleted. You cand find them in the list. Please verify that this items are not used by any other program and try again.",
                          "Total files removed: 1 from 2" & vbCrLf & "Total folders removed: 0"}, Messages)
            ' A row whose item was missing comes back with N/A as its size, even the file row that
            ' went in with 0.
            Assert.Equal({"gone|File|N/A|" & GoneFile, "lost|Folder|N/A|" & GoneFolder}, Rows(Main.ListView1))
            ' The wait cursor is reset even when items fail.
            Assert.Equal(Cursors.Default, Main.Cursor)
            Main.ListView1.Items.Clear()
        Next
    End Sub

    <Fact>
    Sub ClicksOnTheListDuringAShredWaitForItsEnd()
        Dim Main As Form1 = StartToMainWindow()
        Dim Folder As String = NewFolder()
        For Each Name As String In {"a", "b"}
            Main.ListView1.Items.Add(Name).SubItems.AddRange({"File", "0", NewFile(Folder, Name)})
        Next
        ' Handled as soon as the running shred lets the window take input.
        Main.BeginInvoke(Sub() Main.cmdRemoveAll.PerformClick())
        ' The queued Remove All runs only once the shred has ended: both files are still wiped and
        ' counted, and both buttons are enabled again.
        Dim Messages As List(Of String) = Answering(Sub() Main.cmdShred.PerformClick())
        Assert.Equal({"Total files removed: 2 from 2" & vbCrLf & "Total folders removed: 0"}, Messages)
        Assert.Empty(Directory.GetFiles(Folder))
        Assert.True(Main.cmdRemoveAll.Enabled AndAlso Main.cmdShred.Enabled)
    End Sub

    <Fact>
    Sub EveryAlgorithmOverwritesThenDeletesThroughEraseFile()
        Dim Main As Form1 = StartToMainWindow()
        Dim Folder As String = NewFolder()
        ' The last pass each method writes; -1 stands for random bytes.
        Dim LastPass() As Integer = {-2, 0, -1, 170, -1, 151, 180, 170, -1, -1, -1, 255, -1}
        For Algorithm As Integer = 0 To 12
            SETTINGS_AlgorithmUsed = Algorithm
            Dim File1 As String = NewFile(Folder, "f" & Algorithm)
            ' A second name for the same data shows what was written before the delete.
            Dim Witness As String = File1 & ".witness"
            ' WaitForExit makes sure the link exists before EraseFile runs. Only writes into the
            ' file's own data show through the link; a file replaced under the same name would
            ' leave the witness holding 7s.
            Process.Start("ln", File1 & " " & Witness).WaitForExit()
            Main.EraseFile(File1)
            Assert.False(File.Exists(File1), "algorithm " & Algorithm)
            Dim Written() As Byte = File.ReadAllBytes(Witness)
            Select Case LastPass(Algorithm)
                Case -2
                    ' The text covers the whole length in place, so none of the old bytes stay.
                    Assert.Equal(String.Concat(Enumerable.Repeat("Deleted by PRITALOR", 158)).Remove(3000), File.ReadAllText(Witness))
                Case -1
                    Assert.Equal(3000, Written.Length)
                    ' More than 100 distinct values in 3000 bytes tells random data apart from any
                    ' single-byte fill, which has only one value.
                    Assert.True(Written.Distinct().Count() > 100, "algorithm " & Algorithm)
                Case Else
                    Assert.Equal(Enumerable.Repeat(CByte(LastPass(Algorithm)), 3000), Written)
            End Select
        Next
        Assert.Empty(Main.ErrorFiles.Items)
    End Sub

    <Fact>
    Sub HelpShowsThreeMessagesAndAboutShowsUnregistered()
        Dim Main As Form1 = StartToMainWindow()
        Dim Help As List(Of String) = Answering(Sub() Main.cmdHelp.PerformClick())
        Assert.Equal(3, Help.Count)
        Assert.StartsWith("Files and Folders:", Help(0))
        Assert.StartsWith("In order to start shredding files", Help(1))
        ' The third box carries the support contact.
        Assert.Contains("support@shredder-support.example", Help(2))

        Answering(Sub() Main.cmdAbout.PerformClick(),
            Sub(f)
                ' About reports this copy as unregistered, so Buy stays visible and enabled.
                ' cmdClose ends the dialog and lets Answering return.
                Dim About As Form4 = CType(f, Form4)
                Assert.Equal({"PRITALOR File Shredder", "Version: 1.0", "Copyright 2009 - PRITALOR Soft", "This product is Unregistered"},
                             {About.lbAboutProductName.Text, About.lbAboutProductVersion.Text, About.lbAboutPRITALOR.Text, About.lbReg.Text})
                Assert.True(About.btnBuy.Visible AndAlso About.btnBuy.Enabled)
                About.cmdClose.PerformClick()
            End Sub)
    End Sub

End Class
