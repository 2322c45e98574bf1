Partial Module GALDELIX

    ' Массовая замена контекстов в Word-документе
    Public Function ReplaceInWordDoc(ByVal strFileName As String, _
                                     ByVal aFindString() As String, _
                                     ByVal aReplaceString() As String, _
                                     ByVal blnMsgError As Boolean) As Integer

        ' Returns 0 on success, 1 for a blank path, 2 for an empty find array, 3 for an empty
        ' replacement array, 4 for arrays of different sizes, 5 for a missing file, 7 if Word
        ' cannot open the file and 8 if it cannot save it.
        Dim i As Integer
        Dim nErrorType As Integer
        Dim objWordApp As Object
        Dim objDoc As Object

        i = 0
        nErrorType = 0

        ' Проверка полного пути к файлу с Word-документом
        If strFileName.Trim.Length = 0 Then
            ' Each later check runs only while nErrorType is still 0, so the first failure found
            ' is the code returned.
            nErrorType = 1
            If blnMsgError Then
                Beep()
                MsgBox("Не указан полный путь к файлу с Word-документом.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
        End If

        ' Проверка на пустоту массива с контекстами поиска
        If nErrorType = 0 Then
            ' UBound 0 means a single element, and that is rejected here, because the loop below
            ' stops one short of the upper bound. An empty array has UBound -1, passes this check,
            ' and the document is then saved with no replacements.
            If UBound(aFindString) = 0 Then
                nErrorType = 2
                If blnMsgError Then
                    Beep()
                    MsgBox("Не указан массив с контекстами поиска.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
            End If
        End If

        ' Проверка на пустоту массива с контекстами замены
        If nErrorType = 0 Then
            If UBound(aReplaceString) = 0 Then
                nErrorType = 3
                If blnMsgError Then
                    Beep()
                    MsgBox("Не указан массив с контекстами замены.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
            End If
        End If

        ' Проверка на равенство размерностей массивов поиска и замены
        If nErrorType = 0 Then
            ' Pairs are matched by index, so both arrays must share the same upper bound.
            If UBound(aFindString) <> UBound(aReplaceString) Then
                nErrorType = 4
                If blnMsgError Then
                    Beep()
                    MsgBox("Не соответствуют друг другу размерности массивов поиска и замены.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
            End If
        End If

        ' Проверка на наличие файла
        If nErrorType = 0 Then
            If Not System.IO.File.Exists(strFileName.Trim) Then
                nErrorType = 5
                If blnMsgError Then
                    Beep()
                    MsgBox("Не найден файл :" & vbCrLf & strFileName.Trim, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
            End If
        End If

        ' Анализ на пустоту массива контекстов
        If nErrorType = 0 Then

            ' Открытие документа MS Word
            objWordApp = CreateObject("Word.Application")
            Try
                ' The third positional argument is ReadOnly; False opens the document writable, so
                ' that Save writes back to the same file.
                objDoc = objWordApp.Documents.Open(strFileName.Trim, , False)
            Catch exFS As Exception
                nErrorType = 7
                If blnMsgError Then
                    Beep()
                    MsgBox("Ошибка открытия файла :" & vbCrLf & strFileName.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                objWordApp.Quit(False)
                GoTo LEND
            End Try

            ' Keeps the Word window hidden during the automated edits.
            objDoc.Application.Visible = False

            ' Очищаем формат операции искомого контекста
            objWordApp.Selection.Find.ClearFormatting()
            ' Очищаем формат операции заменяющего контекста
            objWordApp.Selection.Find.Replacement.ClearFormatting()

            ' Массовая замена в документе MS Word
            For i = 0 To UBound(aFindString) - 1
                ' Only indices 0 to UBound - 1 are read. For example, UBound 3 processes pairs 0,
                ' 1 and 2, and the slot at index 3 is never used.
                With objWordApp.Selection.Find
                    .Text = aFindString(i)
                    .Replacement.Text = aReplaceString(i)
                    .Forward = True
                    ' wdFindContinue searches past the end of the document and wraps to the start,
                    ' so the whole document is covered whatever the starting selection.
                    .Wrap = 1 ' wdFindContinue
                    .Format = False
                    ' Matching is case-sensitive and literal, with wildcards off.
                    .MatchCase = True
                    .MatchWholeWord = False
                    .MatchWildcards = False
                    .MatchAllWordForms = False
                End With

                ' Выполняем поиск с заменой
                objWordApp.Selection.Find.Execute(Replace:=2) ' wdReplaceAll

            Next
            ' Сохраняем и закрываем Word-документ
            Try
                objDoc.Save()
            Catch exFS As Exception
                nErrorType = 8
                If blnMsgError Then
                    Beep()
                    MsgBox("Ошибка сохранения файла :" & vbCrLf & strFileName.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                objDoc.Close(False)
                objWordApp.Quit(False)
                GoTo LEND
            End Try

            ' SaveChanges is True here, but Save above has already written the changes.
            objDoc.Close(True)
            ' Закрываем приложение MS Word
            objWordApp.Quit(True)
            ' Освобождение объектов MS Word
            objDoc = Nothing
            objWordApp = Nothing
        End If

LEND:

        ReplaceInWordDoc = nErrorType


    End Function


    ' Массовая замена контекстов в Word-документе
    Public Function ReplaceInWordDocStruct(ByVal strFileName As String, _
                                           ByVal aStructReplWord() As StructReplWord, _
                                           ByVal blnMsgError As Boolean) As Integer

        Dim i As Integer
        Dim nErrorType As Integer
        Dim objWordApp As Object
        Dim objDoc As Object
        Dim strReplString As String

        i = 0
        nErrorType = 0

        ' Проверка полного пути к файлу с Word-документом
        If strFileName.Trim.Length = 0 Then
            nErrorType = 1
            If blnMsgError Then
                Beep()
                MsgBox("Не указан полный путь к файлу с Word-документом.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
        End If

        ' Проверка на пустоту массива с контекстами поиска
        If nErrorType = 0 Then
            ' Uses the same rule as the plain version: a one-element array is an error, and the
            ' element at the upper bound is never processed.
            If UBound(aStructReplWord) = 0 Then
                nErrorType = 2
                If blnMsgError Then
                    Beep()
                    MsgBox("Не указан массив с контекстами поиска и замены.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
            End If
        End If

        ' Проверка на наличие файла
        If nErrorType = 0 Then
            If Not System.IO.File.Exists(strFileName.Trim) Then
                nErrorType = 5
                If blnMsgError Then
                    Beep()
                    MsgBox("Не найден файл :" & vbCrLf & strFileName.Trim, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
            End If
        End If

        ' Анализ на пустоту массива контекстов
        If nErrorType = 0 Then

            ' Открытие документа MS Word
            objWordApp = CreateObject("Word.Application")
            Try
                objDoc = objWordApp.Documents.Open(strFileName.Trim, , False)
            Catch exFS As Exception
                nErrorType = 7
                If blnMsgError Then
                    Beep()
                    MsgBox("Ошибка открытия файла :" & vbCrLf & strFileName.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                objWordApp.Quit(False)
                GoTo LEND
            End Try

            objDoc.Application.Visible = False

            ' Очищаем формат операции искомого контекста
            objWordApp.Selection.Find.ClearFormatting()
            ' Очищаем формат операции заменяющего контекста
            objWordApp.Selection.Find.Replacement.ClearFormatting()

            ' Массовая замена в документе MS Word
            For i = 0 To UBound(aStructReplWord) - 1

                strReplString = ""
                ' A missing ReplString counts as empty, so it takes the ReplaceAll path below.
                If IsNothing(aStructReplWord(i).ReplString) Then
                    strReplString = ""
                Else
                    strReplString = aStructReplWord(i).ReplString
                End If

                ' Если есть длинные наименования замены
                If strReplString.Length > 255 Then
                    ' Word rejects Find replacement text longer than 255 characters. Each match is
                    ' therefore selected and overwritten through Selection.Text, one at a time.
                    objWordApp.Selection.HomeKey(6) ' wdStory
                    Do
                        objWordApp.Selection.Find.ClearFormatting()
                        ' The loop ends when a forward search finds nothing more. Each search
                        ' starts after the text just inserted, so that text is not found again.
                        objWordApp.Selection.Find.Execute(FindText:=aStructReplWord(i).FindString, Forward:=True, Wrap:=0)
                        If objWordApp.Selection.Find.Found = True Then
                            ' Удаляем контекст поиска и устанавливаем контект замены
                            objWordApp.Selection.Text = aStructReplWord(i).ReplString
                            objWordApp.Selection.Collapse(0) ' wdCollapseEnd
                        End If
                    Loop Until objWordApp.Selection.Find.Found = False
                Else
                    ' At 255 characters or fewer, the whole document is replaced in a single
                    ' ReplaceAll pass.
                    With objWordApp.Selection.Find
                        .Text = aStructReplWord(i).FindString
                        .Replacement.Text = aStructReplWord(i).ReplString
                        .Forward = True
                        .Wrap = 1 ' wdFindContinue
                        .Format = False
                        .MatchCase = True
                        .MatchWholeWord = False
                        .MatchWildcards = False
                        .MatchAllWordForms = False
                    End With

                    ' Выполняем поиск с заменой
                    objWordApp.Selection.Find.Execute(Replace:=2) ' wdReplaceAll
                End If

            Next
            ' Сохраняем и закрываем Word-документ
            Try
                objDoc.Save()
            Catch exFS As Exception
                nErrorType = 8
                If blnMsgError Then
                    Beep()
                    MsgBox("Ошибка сохранения файла :" & vbCrLf & strFileName.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                objDoc.Close(False)
                objWordApp.Quit(False)
                GoTo LEND
            End Try

            objDoc.Close(True)
            ' Закрываем приложение MS Word
            objWordApp.Quit(True)
            ' Освобождение объектов MS Word
            objDoc = Nothing
            objWordApp = Nothing
        End If

LEND:

        ReplaceInWordDocStruct = nErrorType


    End Function

    ' Экспорт Word-документа в PDF
    Public Function ExportWordDocToPDF(ByVal strFileName As String, _
                                       ByVal blnMsgError As Boolean, _
                                       ByVal strFileNameUVED_InLetters_pdf As String) As Integer

        Dim nErrorType As Integer
        Dim objWordApp As Object
        Dim objDoc As Object

        nErrorType = 0

        ' Проверка полного пути к файлу с Word-документом
        If strFileName.Trim.Length = 0 Then
            nErrorType = 1
            If blnMsgError Then
                Beep()
                MsgBox("Не указан полный путь к файлу с Word-документом.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
        End If

        ' Проверка на наличие файла
        If nErrorType = 0 Then
            If Not System.IO.File.Exists(strFileName.Trim) Then
                nErrorType = 5
                If blnMsgError Then
                    Beep()
                    MsgBox("Не найден файл :" & vbCrLf & strFileName.Trim, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
            End If
        End If

        If nErrorType = 0 Then

            ' Открытие документа MS Word
            objWordApp = CreateObject("Word.Application")
            Try
                objDoc = objWordApp.Documents.Open(strFileName.Trim, , False)
            Catch exFS As Exception
                nErrorType = 7
                If blnMsgError Then
                    Beep()
                    MsgBox("Ошибка открытия файла :" & vbCrLf & strFileName.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                objWordApp.Quit(False)
                GoTo LEND
            End Try

            objDoc.Application.Visible = False

            ' Если не указан полный путь к файлу UVED_InLetters.pdf,
            ' то сохраняем его в ту же папку в которой находится UVED_InLetters.doc
            If strFileNameUVED_InLetters_pdf.Trim.Length = 0 Then
                ' When no PDF path is given, the output goes next to the source document.
                strFileNameUVED_InLetters_pdf = System.IO.Path.ChangeExtension(strFileName.Trim, ".PDF")
            End If

            ' Изменяем расширение имени файла на "PDF"
            strFileNameUVED_InLetters_pdf = Replace(strFileNameUVED_InLetters_pdf, ".DOC", ".PDF", , , CompareMethod.Text)

            ' Удаляем файл
            Try
                ' Removes any earlier PDF with the same name. The error raised when no such file
                ' exists is ignored, so the export still runs.
                Kill(strFileNameUVED_InLetters_pdf)
            Catch ex As Exception

            End Try

            ' Выполняем экспорт
            Try
                ' 17 is wdExportFormatPDF.
                Dim nExportFormat As Short = 17 ' wdExportFormatPDF
                objDoc.ExportAsFixedFormat(strFileNameUVED_InLetters_pdf, nExportFormat)
            Catch exFS As Exception
                nErrorType = 8
                If blnMsgError Then
                    Beep()
                    MsgBox("Ошибка сохранения файла :" & vbCrLf & strFileNameUVED_InLetters_pdf.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                objDoc.Close(False)
                objWordApp.Quit(False)
                GoTo LEND
            End Try

            ' Закрываем активный документ и приложение MS Word
            objDoc.Close(True)
            ' A failure closes the document and quits Word before jumping to
            ' LEND.
            objWordApp.Quit(True)

            ' Освобождение объектов MS Word
            objDoc = Nothing
            objWordApp = Nothing
        End If

LEND:

        ExportWordDocToPDF = nErrorType

    End Function

End Module
