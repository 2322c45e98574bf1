' Stands in for the platform's companion programs that the main window starts from its «Приложения»
' menu and toolbar (FrmMainNew.AppsInformerSettingsMenus.vb OpenVKApp): VK.exe, VK_138.exe, NSI.exe, Query.exe and
' JOBS_ADMIN.exe, each a copy of this one program beside ELSANOR.exe. It starts and shows which program
' it stands for (the name it was started under) and the command line it was given (the signed-in user's
' arguments), and ends when its window is closed, or when the program that started it has ended, so none
' is left over on this headless machine.
Module CompanionApp

    Sub Main()
        Dim args = Environment.GetCommandLineArgs()
        Dim name = Path.GetFileNameWithoutExtension(args(0))
        Dim window As New Form With {.Text = name, .Width = 600, .Height = 200}
        window.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Fill,
                                             .Text = name & vbCrLf & String.Join(" ", args.Skip(1))})
        CloseWithParent(window)
        Application.Run(window)
    End Sub

    ' Once the starting program has ended this process has another parent (Linux /proc; elsewhere nothing is done).
    Private Sub CloseWithParent(window As Form)
        If Not File.Exists("/proc/self/status") Then Return
        Dim parent = ParentId()
        Dim timer As New Timer With {.Interval = 1000}
        AddHandler timer.Tick, Sub() If ParentId() <> parent Then window.Close()
        timer.Start()
    End Sub

    Private Function ParentId() As String
        Return File.ReadAllLines("/proc/self/status").First(Function(l) l.StartsWith("PPid:"))
    End Function

End Module
