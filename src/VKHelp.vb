Imports System.IO
Imports BCCAS


Module VKHelp

    Private Const helpfile As String = "Валютный контроль.chm"

    ''' <summary>
    ''' Отображение файла помощи
    ''' </summary>
    ''' <param name="parent">Родительская форма или контрол; под положение окна помощи</param>
    ''' <param name="page">Вызываемая страница помощи</param>
    ''' <remarks></remarks>
    Public Sub ShowHelp(
                                ByVal parent As Control,
                                ByVal page As HelpNavigator,
                                Optional ByVal topicName As String = "Newtopic2.htm")
        ' The path is built from the startup directory, so the help file has to sit next to the
        ' executable.
        Dim helpPath As Object = Configuration.StartupPath & "\" & helpfile
        If File.Exists(helpPath) Then
            Help.ShowHelp(parent, helpPath, page, topicName)
        Else
            ' A missing file produces a warning instead of an exception. The full path is shown so
            ' the user can see where the program looked.
            Message.Warning("Не найден файл помощи в рабочем каталоге приложения:" & vbNewLine & helpPath, "Справочная система")
        End If
    End Sub

End Module
