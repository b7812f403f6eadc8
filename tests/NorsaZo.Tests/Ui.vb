Imports System.Reflection
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms on the test's own thread, where its default instances live.
''' </summary>
Module Ui

    ' The program's default instances (My.Forms) on this thread.
    Function Forms() As NorsaZo.My.MyProject.MyForms
        Return NorsaZo.My.MyProject.Forms
    End Function

    ''' <summary>
    ''' Closes every window and removes what the program stored, as on a fresh install.
    ''' </summary>
    Sub FreshInstall()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        Registry.Users.DeleteSubKeyTree(".Default\Software", False)
    End Sub

    ''' <summary>
    ''' Starts as the program does (Form5) and presses Continue.
    ''' </summary>
    Function StartToMainWindow() As Form1
        FreshInstall()
        Forms.Form5.Show()
        Forms.Form5.btnCancel.PerformClick()
        Return Forms.Form1
    End Function

    ''' <summary>
    ''' Runs Action while a timer on this thread answers each dialog that opens with Answer, and
    ''' each message box with OK. Returns the texts of the message boxes.
    ''' </summary>
    Function Answering(ByVal Action As Action, Optional ByVal Answer As Action(Of Form) = Nothing) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Seen As New HashSet(Of Form)
        Dim Tick As New Timer With {.Interval = 50}
        AddHandler Tick.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Not f.Modal OrElse Not f.Visible OrElse Seen.Contains(f) Then Continue For
                    Seen.Add(f)
                    If f.GetType().Name = "MessageBoxForm" Then
                        Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                        f.DialogResult = DialogResult.OK
                    Else
                        Answer(f)
                    End If
                Next
            End Sub
        Tick.Start()
        Try
            Action()
        Finally
            Tick.Dispose()
        End Try
        Return Texts
    End Function

    ' Raises a control's event as the mouse does, through its On... method.
    Sub Raise(ByVal c As Control, ByVal Method As String, ByVal Args As EventArgs)
        c.GetType().GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {Args.GetType()}, Nothing).Invoke(c, {Args})
    End Sub

    Function NewFolder() As String
        Dim Path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Directory.CreateDirectory(Path)
        Return Path
    End Function

    Function NewFile(ByVal Folder As String, ByVal Name As String, Optional ByVal Length As Integer = 3000) As String
        Dim Path As String = IO.Path.Combine(Folder, Name)
        File.WriteAllBytes(Path, Enumerable.Repeat(CByte(7), Length).ToArray())
        Return Path
    End Function

    Function Rows(ByVal List As ListView) As String()
        Return List.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

End Module
