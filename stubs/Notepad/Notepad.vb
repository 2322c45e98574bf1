' Stands in for Windows' notepad.exe, which the program's «Протокол» buttons start with a text file:
' Shell("notepad.exe " & file). It shows the file's text in a window, read-only, as Notepad opens it:
' the whole command line after the program's name is the file (quoted or not), text in UTF-8 where it
' reads as such, else in the Russian ANSI code page (windows-1251); a file it cannot read is said so
' in the window. The window closes when the program that started it has ended, so none is left over
' on this headless machine.
Module Notepad

    Sub Main()
        Dim file = String.Join(" ", Environment.GetCommandLineArgs().Skip(1)).Trim(""""c)
        Dim text As String
        Try
            Dim bytes = IO.File.ReadAllBytes(file)
            Try
                text = New UTF8Encoding(False, True).GetString(bytes)
            Catch ex As DecoderFallbackException
                text = Encoding.GetEncoding(1251).GetString(bytes)
            End Try
        Catch ex As Exception
            text = ex.Message
        End Try
        Dim window As New Form With {.Text = Path.GetFileName(file) & " - Блокнот", .Width = 900, .Height = 600}
        window.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False,
                                             .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9), .Text = text.TrimStart(ChrW(&HFEFF))})
        CloseWithParent(window)
        Application.Run(window)
    End Sub

    ' Once the starting program has ended this process has another parent (Linux /proc; elsewhere nothing is done).
    Private Sub CloseWithParent(window As Form)
        If Not IO.File.Exists("/proc/self/status") Then Return
        Dim parent = ParentId()
        Dim timer As New Timer With {.Interval = 1000}
        AddHandler timer.Tick, Sub() If ParentId() <> parent Then window.Close()
        timer.Start()
    End Sub

    Private Function ParentId() As String
        Return IO.File.ReadAllLines("/proc/self/status").First(Function(l) l.StartsWith("PPid:"))
    End Function

End Module
