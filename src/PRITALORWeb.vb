Module PRITALORWeb

    ''' <summary>
    ''' Opens a page in the default browser through the shell. Mono 6.8 finds the desktop's opener
    ''' but never runs it and throws instead, so there xdg-open is handed the address directly.
    ''' </summary>
    Sub OpenPage(ByVal Address As String)
        Try
            System.Diagnostics.Process.Start(Address)
        Catch ex As System.ComponentModel.Win32Exception
            System.Diagnostics.Process.Start("xdg-open", Address)
        End Try
    End Sub

End Module
