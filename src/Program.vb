''' <summary>
''' Запуск приложения. The platform signs in on the first use of BCCAS.Current; the settings are
''' read as the program reads them (ReadBCCASSET), then the main window is created and run.
''' Closing the window goes through its own FormClosing and VK_Exit.
''' </summary>
Module Program

    <STAThread()>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        If ReadBCCASSET() = 16 Then Exit Sub

        FFrmMain = New FrmMainNew()
        Application.Run(FFrmMain)
    End Sub

End Module
