Imports System.IO
Public Class Form1
    Dim ErasedFileCount, ErasedFolderCount, FileCount As Integer ' To count the number of files and folders deleted and to be deleted
    Dim RVLFS As PRITALORShredder ' For use of PRITALOR Shredder

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starting in Normal state lets the designer size and the Resize layout apply.
        If Me.WindowState = FormWindowState.Maximized Then Me.WindowState = FormWindowState.Normal ' Set normal state

        LoadSettings() ' Load settings

        ' Check if demo
        If PRITALORReg.AppStatus = PRITALORReg.RegStatusArray.UNREG Then
            Me.Text = "PRITALOR File Shredder 1.0 - Unregistered"
        Else
            Me.Text = "PRITALOR File Shredder 1.0"
        End If

        ' Closes the splash form once the main form has loaded its settings and title.
        Form5.Close() ' Form5 -> Splash Screen
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Set minimum size
        If Me.Width < 600 Then Me.Width = 600
        If Me.Height < 440 Then Me.Height = 440

        ' Rezise all controls
        panelTitle.Width = Me.Width - panelTitle.Left - 28
        cmdExit.Left = Me.Width - 131
        ListView1.Width = Me.Width - ListView1.Left - 28
        cmdShred.Width = Me.Width - cmdShred.Left - 28
        ListView1.Height = Me.Height - ListView1.Top - 90
        cmdShred.Top = Me.Height - 88
        panelMenu.Height = Me.Height - panelMenu.Top - 43
    End Sub

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Collapse or expand the first panel
        If SubPanel1.Height <> 24 Then
            ' SubPanel2 sits 6 pixels below SubPanel1, which starts at Top 3: 3 + 24 + 6 = 33
            ' collapsed, and 3 + 165 + 6 = 174 expanded.
            SubPanel1.Height = 24
            SubPanel2.Top = 33
        Else
            SubPanel1.Height = 165
            SubPanel2.Top = 174
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' Collapse or expand the second panel
        If SubPanel2.Height <> 24 Then
            SubPanel2.Height = 24
        Else
            SubPanel2.Height = 133
        End If
    End Sub

    Private Sub cmdAddFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddFile.Click
        ' Add file in ListView1
        OpenFileDialog1.FileName = ""
        ' Open file dialog
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim FP As String = OpenFileDialog1.FileName

            ' Declare Variables
            Dim FN, FL, FS As String
            Dim lstFiles As New ListViewItem

            ' Add in list
            Dim FL_Path As New FileInfo(FP)
            FN = FL_Path.Name
            ' Size is the byte length divided by 100000 and truncated. For example, 2,500,000
            ' bytes gives 25.
            FS = Int(FL_Path.Length / 100000)
            FL = FL_Path.FullName
            With lstFiles
                .Text = FN
                .SubItems.Add("File")
                .SubItems.Add(FS)
                .SubItems.Add(FL)
            End With
            ' Gives the listview the necessary items
            ListView1.Items.Add(lstFiles).Tag = FP
            lstFiles = Nothing
        End If
    End Sub

    Private Sub cmdAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddFolder.Click
        ' Add folder in ListView1
        FolderBrowserDialog1.ShowNewFolderButton = False ' Don't display new folder button

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim FP As String = FolderBrowserDialog1.SelectedPath

            ' Declare Variables
            Dim FN, FL As String
            Dim lstFiles As New ListViewItem

            ' Add in list
            Dim FL_Path As New FileInfo(FP)
            FN = FL_Path.Name
            FL = FL_Path.FullName

            With lstFiles
                .Text = FN
                .SubItems.Add("Folder")
                .SubItems.Add("N/A")
                .SubItems.Add(FL)
            End With
            ' Gives the listview the necessary items
            ListView1.Items.Add(lstFiles).Tag = FP
            lstFiles = Nothing
        End If
    End Sub

    Private Sub cmdRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveItem.Click
        ' Remove selected item
        For i As Integer = 0 To ListView1.Items.Count - 1
            If ListView1.Items.Item(i).Selected Then
                ListView1.Items.Item(i).Remove()
                Exit For ' No need to continue for loop
            End If
        Next

    End Sub

    Private Sub cmdRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveAll.Click
        ' Removes all items from list
        ListView1.Items.Clear()
    End Sub

    Private Sub cmdSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettings.Click
        ' Shows form2
        Form2.ShowDialog()
    End Sub

    Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAbout.Click
        ' Shows form4
        Form4.ShowDialog()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Close the application
        End
    End Sub

    Sub GetNumOfFiles()
        ' Get the number of files to be deleted
        For i As Integer = 0 To ListView1.Items.Count - 1
            ' The type column text "File" or "Folder" drives both counting and shredding. It must
            ' match the strings written by the add and error-list routines. The path is taken from
            ' column 3.
            If ListView1.Items.Item(i).SubItems(1).Text = "File" Then
                FileCount += 1
            ElseIf ListView1.Items.Item(i).SubItems(1).Text = "Folder" Then
                GetSubFolderCount(ListView1.Items.Item(i).SubItems(3).Text)
                GetFilesCount(ListView1.Items.Item(i).SubItems(3).Text)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Walks folders in the same order as GetSubFolder, so the count matches the number of files
    ''' EraseFile will be called for.
    ''' </summary>
    Sub GetSubFolderCount(ByVal Path As String) ' Recursive sub folder count
        Dim objItems() As String = {}
        Try ' A missing or unreadable folder holds nothing to walk
            objItems = Directory.GetDirectories(Path) ' Get directories
        Catch ex As Exception
        End Try
        Dim Item As String

        For Each Item In objItems ' For each sub folder
            Dim FI As New DirectoryInfo(Item)
            Dim NewPath As String = FI.FullName

            GetFilesCount(NewPath) ' Get file count
            GetSubFolderCount(NewPath) ' Then count in those files
        Next Item
    End Sub

    Sub GetFilesCount(ByVal Path As String) ' Return the number of files
        Dim objItems() As String = {}
        Try ' A missing or unreadable folder holds nothing to walk
            objItems = Directory.GetFiles(Path)
        Catch ex As Exception
        End Try
        Dim Item As String

        For Each Item In objItems ' For each file in folder
            FileCount += 1
        Next Item
    End Sub

    Private Sub cmdShred_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShred.Click
        ' Start shredding
        If ListView1.Items.Count > 0 Then ' If  we have something to shred
            StartShreddingFiles()
        End If
    End Sub

    ''' <summary>
    ''' Runs one shred pass. The three counters are reset first because GetNumOfFiles and the erase
    ''' routines only ever add to them.
    ''' </summary>
    Sub StartShreddingFiles()
        ' Start shredding files
        ErasedFileCount = 0 ' Reset file count
        ErasedFolderCount = 0 ' Reset folder count
        FileCount = 0 ' Reset file count
        Cursor = Cursors.WaitCursor ' Set .waitcursor
        Enabled = False ' No click may change the list while it is shredded
        GetNumOfFiles() ' Get number of files to be erased
        Form3.Show(Me) ' Show progress form
        ' The bar's Maximum is the planned file count. It only advances on successful erases, so
        ' failed files leave it short of full.
        Form3.ProgressBarTotal.Maximum = FileCount
        Form3.ProgressBarTotal.Value = 0
        ' Shredfiles must finish before BringErrorItems, since the error list is filled during
        ' shredding and BringErrorItems then replaces the main list with it.
        Shredfiles() ' Shred
        BringErrorItems() ' Put in listview the error items
        Cursor = Cursors.Default ' Set the default cursor
        Enabled = True
        Form3.Close() ' Close the form3
        ' Lets the closed progress form repaint before the modal message box blocks the thread.
        Application.DoEvents() ' Harmless DoEvents
        ' A value of 1 shows the counts. Any other value shows only the short message.
        If SETTINGS_ShowLog = 1 Then ' If we must show a log
            MsgBox("Total files removed: " & ErasedFileCount & " from " & FileCount & vbCrLf & "Total folders removed: " & ErasedFolderCount, vbOKOnly, "PRITALOR File Shredder")
        Else
            MsgBox("Files shredded.", vbOKOnly, "PRITALOR File Shredder") ' No need to show log, just show an ok message
        End If
    End Sub

    Sub Shredfiles() ' Shred them all
        ' Items are not removed from ListView1 during this loop, so the indexes stay valid.
        ' Removal happens all at once in BringErrorItems.
        For i As Integer = 0 To ListView1.Items.Count - 1 ' For each item in listview
            If ListView1.Items.Item(i).SubItems(1).Text = "File" Then ' If file
                EraseFile(ListView1.Items.Item(i).SubItems(3).Text) ' Remove the file
            ElseIf ListView1.Items.Item(i).SubItems(1).Text = "Folder" Then ' If it's a folder
                ' Subfolders are emptied and removed first, then the folder's own files, and only
                ' then the folder. FI.Delete() without an argument does not delete recursively and
                ' fails on a folder that still has content.
                GetSubFolder(ListView1.Items.Item(i).SubItems(3).Text) ' Get the next folder
                GetFiles(ListView1.Items.Item(i).SubItems(3).Text) ' Get the files and them in a sub folder named X then delete folder named X
                Dim FI As New DirectoryInfo(ListView1.Items.Item(i).SubItems(3).Text)
                Try ' Try deleting the main folder
                    FI.Delete()
                    ErasedFolderCount += 1
                Catch ex As Exception
                    If SETTINGS_CatchErrors = 1 Then ' If catch errors
                        MsgBox("Error when shredding folder: " & FI.FullName & vbCrLf & "The process will continue normally !", vbCritical, "PRITALOR File Shredder")
                    End If
                    ' Stored with type "Folder" so a retry walks the folder again instead of
                    ' treating it as a file.
                    AddFolderInErrorFileList(FI.FullName) ' Add file in error list
                End Try
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the main list from the hidden ErrorFiles buffer, so only items that could not be
    ''' removed remain for another try.
    ''' </summary>
    Sub BringErrorItems()
        ' Bring all items that was not been deleted
        ListView1.Items.Clear() ' Clear the main listview

        If ErrorFiles.Items.Count > 0 Then ' If there is something in the ErrorFiles listview
            For i As Integer = 0 To ErrorFiles.Items.Count - 1 ' For each item in the error files listview
                ListView1.Items.Add("") ' Add a new empty item
                ' Because the list was just cleared, item i is the one added on the line above.
                ListView1.Items.Item(i).SubItems(0).Text = ErrorFiles.Items(i).SubItems(0).Text ' The 'null' item gets it's name text
                ListView1.Items.Item(i).SubItems.Add(ErrorFiles.Items(i).SubItems(1).Text) ' Add file type
                ListView1.Items.Item(i).SubItems.Add(ErrorFiles.Items(i).SubItems(2).Text) ' Add the size
                ListView1.Items.Item(i).SubItems.Add(ErrorFiles.Items(i).SubItems(3).Text) ' Add the path
            Next
            ' Emptied so the next run starts with no leftover errors.
            ErrorFiles.Items.Clear() ' Delete the files from error list
            MsgBox("Some files/folders could not been deleted. You cand find them in the list. Please verify that this items are not used by any other program and try again.", vbExclamation, "PRITALOR File Shredder")
        End If
    End Sub

    Sub AddFileInErrorFileList(ByVal Path As String)
        ' Add file in ErrorFiles
        Dim FN, FL, FS As String
        Dim lstFiles As New ListViewItem

        ' Add in list
        Dim FL_Path As New FileInfo(Path)
        FN = FL_Path.Name
        ' A file that is gone has no length to show.
        FS = "N/A"
        If FL_Path.Exists Then FS = Int(FL_Path.Length / 100000)
        FL = FL_Path.FullName
        With lstFiles
            .Text = FN
            .SubItems.Add("File")
            .SubItems.Add(FS)
            .SubItems.Add(FL)
        End With
        ' Gives the listview the necessary items
        ErrorFiles.Items.Add(lstFiles).Tag = Path
        lstFiles = Nothing
    End Sub

    Sub AddFolderInErrorFileList(ByVal Path As String)
        ' Add folder in ErrorFiles
        Dim FN, FL As String
        Dim lstFiles As New ListViewItem

        ' Add in list
        Dim FL_Path As New FileInfo(Path)

        FN = FL_Path.Name
        FL = FL_Path.FullName
        With lstFiles
            .Text = FN
            .SubItems.Add("Folder")
            .SubItems.Add("N/A")
            .SubItems.Add(FL)
        End With
        ' Gives the listview the necessary items
        ErrorFiles.Items.Add(lstFiles).Tag = Path
        lstFiles = Nothing
    End Sub

    Sub GetSubFolder(ByVal Path As String) ' Recursive folder erase
        Dim objItems() As String = {}
        Try ' A missing or unreadable folder holds nothing to walk
            objItems = Directory.GetDirectories(Path)
        Catch ex As Exception
        End Try
        Dim Item As String

        For Each Item In objItems ' For each sub folder
            Dim FI As New DirectoryInfo(Item)
            Dim NewPath As String = FI.FullName

            GetFiles(NewPath) ' Get files from that folder
            GetSubFolder(NewPath) ' Get the similar sub folder
            Try ' Try deleting the folder
                ' If any file or subfolder inside failed to erase, this Delete throws. The folder
                ' then also goes to the error list beside the failed item.
                FI.Delete()
                ErasedFolderCount += 1
            Catch ex As Exception
                If SETTINGS_CatchErrors = 1 Then ' If catch errors
                    MsgBox("Error when shredding folder: " & FI.FullName & vbCrLf & "The process will continue normally !", vbCritical, "PRITALOR File Shredder")
                End If
                AddFolderInErrorFileList(FI.FullName) ' Add folder in error list
            End Try
        Next Item
    End Sub

    Sub GetFiles(ByVal Path As String)
        Dim objItems() As String = {}
        Try ' A missing or unreadable folder holds nothing to walk
            objItems = Directory.GetFiles(Path)
        Catch ex As Exception
        End Try
        Dim Item As String

        For Each Item In objItems
            Dim FL_Path As New FileInfo(Item)
            EraseFile(FL_Path.FullName) ' Erase the file
        Next Item
    End Sub

    Sub EraseFile(ByVal Path As String) ' Erase the file
        ' Value 0 overwrites the whole file with a short text, over and over, and deletes it.
        ' Values 1 to 12 hand the file to PRITALORShredder, which reports back through events. Any
        ' other value matches no branch, and the file is neither erased nor listed as an error.
        Try ' A file that can't be reached is listed as an error, whatever the method
            If SETTINGS_AlgorithmUsed = 0 Then ' This is PRITALOR Algorithm
                Try
                    ' Clearing attributes removes read-only, which would otherwise make the write and
                    ' the delete fail.
                    SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal, so it can be deleted
                    ' The text is written over and over the file's own bytes, in place and to its
                    ' full length, so none of the old content is left before deletion.
                    Dim Pattern() As Byte = System.Text.Encoding.ASCII.GetBytes("Deleted by PRITALOR")
                    Using Overwrite As New FileStream(Path, FileMode.Open, FileAccess.Write, FileShare.None)
                        ' Read once: on Mono each read of Length flushes the stream's buffer.
                        Dim Length As Long = Overwrite.Length
                        For Position As Long = 0 To Length - 1 Step Pattern.Length
                            Overwrite.Write(Pattern, 0, CInt(Math.Min(Pattern.Length, Length - Position)))
                        Next
                    End Using
                    My.Computer.FileSystem.DeleteFile(Path)
                    Application.DoEvents()
                    ErasedFileCount += 1
                    Form3.ProgressBarTotal.Value += 1 ' Increment the value in the progress bar
                Catch ex As Exception ' If there are errors
                    If SETTINGS_CatchErrors = 1 Then ' If catch errors
                        MsgBox("Error when shredding file: " & Path & vbCrLf & "The process will continue normally !", vbCritical, "PRITALOR File Shredder")
                    End If
                    AddFileInErrorFileList(Path) ' Add the file in error files list
                End Try
            ElseIf SETTINGS_AlgorithmUsed = 1 Then ' British HMG IS5 (Base Line)
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                ' A new shredder and a new set of handlers are created for every file. RVLFS only
                ' keeps the most recent one.
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the  file with british Base Line
                RVLFS.British_HMG_IS5_Base_Line(Path)
            ElseIf SETTINGS_AlgorithmUsed = 2 Then ' Russian GOST P50739
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with Russian GOST P50739
                RVLFS.Russian_GOST_P50739(Path)
            ElseIf SETTINGS_AlgorithmUsed = 3 Then ' US Air Force 5020
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file
                RVLFS.US_Air_Force_5020(Path)
            ElseIf SETTINGS_AlgorithmUsed = 4 Then ' British HMG IS5 (Enhanced)
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with British HMG IS5 Enhanced
                RVLFS.British_HMG_IS5_Enhanced(Path)
            ElseIf SETTINGS_AlgorithmUsed = 5 Then ' US DOD 5220.22 M
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with US DOD 5220.22 M
                RVLFS.US_DOD_5220_22_M(Path)
            ElseIf SETTINGS_AlgorithmUsed = 6 Then ' US Army AR 380-19
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with US Army AR 380-19
                RVLFS.US_Army_AR380_19(Path)
            ElseIf SETTINGS_AlgorithmUsed = 7 Then ' German VSITR
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with German VSITR
                RVLFS.German_VSITR(Path)
            ElseIf SETTINGS_AlgorithmUsed = 8 Then ' Canadian RCMP
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with Canadian RCMP
                RVLFS.Canadian_RCMP_TSSIT_OPS_II(Path)
            ElseIf SETTINGS_AlgorithmUsed = 9 Then ' US Dod 5220 22
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with US Dod 5220 22
                RVLFS.USDOD_5220_22_M_E_C_E(Path)
            ElseIf SETTINGS_AlgorithmUsed = 10 Then ' Bruce Schneier
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with Bruce Schneier
                RVLFS.Bruce_Schneier(Path)
            ElseIf SETTINGS_AlgorithmUsed = 11 Then ' Peter Gutmann Lite
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with Peter_Gutmann_Lite
                RVLFS.Peter_Gutmann_Lite(Path)
            ElseIf SETTINGS_AlgorithmUsed = 12 Then ' Peter Gutmann
                SetAttr(Path, FileAttribute.Normal) ' Set file attribute to normal
                RVLFS = New PRITALORShredder(Path) ' Instance PRITALORShredder
                ' Add handlers
                AddHandler RVLFS.ErrorProcess, AddressOf ErrorProcess
                AddHandler RVLFS.Canceled, AddressOf Canceled
                AddHandler RVLFS.Finish, AddressOf Finish
                AddHandler RVLFS.Process, AddressOf ShowProcess
                ' Erase the file with Peter Gutmann
                RVLFS.Gutmann(Path)
            End If
        Catch ex As Exception
            ErrorProcess(Path)
        End Try
    End Sub

    ''' <summary>
    ''' Failure callback. The file is listed for retry the same way as in the algorithm 0 catch
    ''' block.
    ''' </summary>
    Private Sub ErrorProcess(ByVal Path As String)
        ' Error processing file, file will be added in error files list
        If SETTINGS_CatchErrors = 1 Then ' If catch errors
            MsgBox("Error when shredding file: " & Path & vbCrLf & "The process will continue normally !", vbCritical, "PRITALOR File Shredder")
        End If
        AddFileInErrorFileList(Path) ' Add file in error list
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Success callback from PRITALORShredder. It does the same counting as the success path of
    ''' algorithm 0.
    ''' </summary>
    Private Sub Finish()
        ' File is shredded
        ErasedFileCount += 1 ' Increment the value of erased files
        Form3.ProgressBarTotal.Value += 1 ' Increment the value in the progress bar
        Application.DoEvents()
    End Sub

    Private Sub ShowProcess(ByVal Current As Byte)
        ' Show process
        Form3.ProgressBar.Value = Current ' Form3 -> File Shredding Progress
        Application.DoEvents()
    End Sub

    Private Sub Canceled()
        ' Process has been canceled
        MsgBox("Canceled")
        ' Abandon is shared across all PRITALORShredder instances. Resetting it keeps the cancel
        ' from carrying over to later files.
        PRITALORShredder.Abandon = False
        Threading.Thread.Sleep(2000)
        Application.DoEvents()
    End Sub

    Private Sub picLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo.Click
        ' Start shredding
        If ListView1.Items.Count > 0 Then StartShreddingFiles()
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' Help

        Dim strMessage As String = "Files and Folders:"
        strMessage &= vbCrLf & "Add File - Opens the 'Open File' dialog which allow you to select the file you want to delete."
        strMessage &= vbCrLf & "Add Folder - Opens the 'Select Folder' dialog which allow you to select the folder you want to delete."
        strMessage &= vbCrLf & "Remove - Will remove the selected item from the list."
        strMessage &= vbCrLf & "Remove All - Will remove all items from the list (Clear list)."
        strMessage &= vbCrLf
        strMessage &= vbCrLf & "Options:"
        strMessage &= vbCrLf & "Settings - Opens the 'Settings' form, in order to change the program settings."
        strMessage &= vbCrLf & "About - Opens the 'About' form. Usefull for registration and version number."
        strMessage &= vbCrLf & "Help - Brings you this message box."
        strMessage &= vbCrLf
        strMessage &= vbCrLf & "Exit - Close the program."
        MsgBox(strMessage, MsgBoxStyle.Information, "PRITALOR File Shredder Help...")

        strMessage = "In order to start shredding files just press the 'Shred files...' button or the left-top program logo."
        strMessage &= vbCrLf
        strMessage &= vbCrLf & "The operation may take several minutes, depends of the file size and algorithms used. Just stay relax and watch the progress bars."
        MsgBox(strMessage, MsgBoxStyle.Information, "PRITALOR File Shredder Help...")

        strMessage = "If you have any question please visit our site: http://www.shredder-support.example/ or simply send us an email to: support@shredder-support.example"
        MsgBox(strMessage, MsgBoxStyle.Information, "PRITALOR File Shredder Help...")
    End Sub
End Class
