' Drives Word through late-bound COM objects, either to print a document on the default printer or
' to fill a table in it and save it in place. Each function first checks its arguments and the
' file, then starts its own hidden Word instance, opens the file and acts on it. On each handled
' path it closes the document and quits Word before returning. The result is an error code, with 0
' for success. When blnMsgError is set, each error is also shown in a message box with a beep.
Partial Module GALDELIX

    ' Печать Word-документа на принтер по умолчанию.
    ' Коды ошибок как в ReplaceInWordDocStruct: 1 - нет пути, 5 - нет файла, 7 - ошибка открытия, 9 - ошибка печати.
    Public Function PrintWordDoc(ByVal strFileName As String, _
                                 ByVal blnMsgError As Boolean) As Integer

        Dim nErrorType As Integer = 0
        Dim objWordApp As Object
        Dim objDoc As Object

        ' The trimmed path is used throughout, so leading or trailing spaces in strFileName do not
        ' matter.
        If strFileName.Trim.Length = 0 Then
            nErrorType = 1
            If blnMsgError Then
                Beep()
                MsgBox("Не указан полный путь к файлу с Word-документом.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
        ElseIf Not System.IO.File.Exists(strFileName.Trim) Then
            nErrorType = 5
            If blnMsgError Then
                Beep()
                MsgBox("Не найден файл :" & vbCrLf & strFileName.Trim, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
        End If

        If nErrorType = 0 Then
            objWordApp = CreateObject("Word.Application")
            Try
                ' The third argument of Documents.Open opens the file read-only.
                objDoc = objWordApp.Documents.Open(strFileName.Trim, , True)
            Catch exFS As Exception
                nErrorType = 7
                If blnMsgError Then
                    Beep()
                    MsgBox("Ошибка открытия файла :" & vbCrLf & strFileName.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                ' Word was started before the open failed, so it is quit here before returning.
                objWordApp.Quit(False)
                Return nErrorType
            End Try

            objDoc.Application.Visible = False
            Try
                ' A print error is reported, but the document is still closed and Word is still
                ' quit below.
                objDoc.PrintOut()
            Catch exFS As Exception
                nErrorType = 9
                If blnMsgError Then
                    Beep()
                    MsgBox("Ошибка печати файла :" & vbCrLf & strFileName.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
            End Try

            ' Passing False closes the document without saving any changes.
            objDoc.Close(False)
            objWordApp.Quit(False)
            objDoc = Nothing
            objWordApp = Nothing
        End If

        PrintWordDoc = nErrorType

    End Function

    ' Заполнение таблицы Word-документа: строка таблицы, содержащая контексты поиска FindString,
    ' повторяется для каждого значения FillString (последний элемент массивов не обрабатывается,
    ' как в ReplaceInWordDocStruct), контексты в копиях заменяются значениями, сама строка-образец удаляется.
    ' Коды ошибок: 1 - нет пути, 2 - пустой массив, 5 - нет файла, 6 - нет таблицы с контекстом, 7 - ошибка открытия, 8 - ошибка сохранения.
    Public Function FillTableInWordDoc(ByVal strFileName As String, _
                                       ByVal aStructFillTableWord() As StructFillTableWord, _
                                       ByVal blnMsgError As Boolean) As Integer

        Dim nErrorType As Integer = 0
        Dim objWordApp As Object
        Dim objDoc As Object
        Dim objTable As Object = Nothing
        Dim nRowTemplate As Integer = 0
        Dim i As Integer, j As Integer, k As Integer
        Dim strCell As String

        If strFileName.Trim.Length = 0 Then
            nErrorType = 1
            If blnMsgError Then
                Beep()
                MsgBox("Не указан полный путь к файлу с Word-документом.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
        ElseIf UBound(aStructFillTableWord) = 0 Then
            nErrorType = 2
            If blnMsgError Then
                Beep()
                MsgBox("Не указан массив с контекстами поиска и заполнения таблицы.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
        ElseIf Not System.IO.File.Exists(strFileName.Trim) Then
            nErrorType = 5
            If blnMsgError Then
                Beep()
                MsgBox("Не найден файл :" & vbCrLf & strFileName.Trim, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
        End If

        If nErrorType <> 0 Then Return nErrorType

        objWordApp = CreateObject("Word.Application")
        Try
            ' The file is opened writable, unlike in PrintWordDoc, because the filled table is
            ' saved back to the same file.
            objDoc = objWordApp.Documents.Open(strFileName.Trim, , False)
        Catch exFS As Exception
            nErrorType = 7
            If blnMsgError Then
                Beep()
                MsgBox("Ошибка открытия файла :" & vbCrLf & strFileName.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            objWordApp.Quit(False)
            Return nErrorType
        End Try

        objDoc.Application.Visible = False

        ' Поиск строки-образца
        For i = 1 To objDoc.Tables.Count
            For j = 1 To objDoc.Tables(i).Rows.Count
                If InStr(objDoc.Tables(i).Rows(j).Range.Text, aStructFillTableWord(0).FindString) > 0 Then
                    objTable = objDoc.Tables(i)
                    nRowTemplate = j
                    Exit For
                End If
            Next
            ' The Exit For above leaves only the row loop; this line leaves the table loop once a
            ' row has been found.
            If objTable IsNot Nothing Then Exit For
        Next

        If objTable Is Nothing Then
            nErrorType = 6
            If blnMsgError Then
                Beep()
                MsgBox("В документе нет таблицы с контекстом " & aStructFillTableWord(0).FindString & " :" & vbCrLf & strFileName.Trim, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            objDoc.Close(False)
            objWordApp.Quit(False)
            Return nErrorType
        End If

        ' Строки вставляются перед образцом, образец сдвигается вниз
        For k = 0 To UBound(aStructFillTableWord(0).FillString) - 1
            objTable.Rows.Add(objTable.Rows(nRowTemplate))
            ' The template now sits one row below the new copy. Its cells are read, substituted
            ' and written into the copy, so the template keeps its search strings for the next
            ' pass.
            For j = 1 To objTable.Rows(nRowTemplate + 1).Cells.Count
                strCell = objTable.Rows(nRowTemplate + 1).Cells(j).Range.Text
                ' Текст ячейки оканчивается признаком конца ячейки Chr(13) & Chr(7)
                strCell = strCell.TrimEnd(Chr(7), Chr(13))
                For i = 0 To UBound(aStructFillTableWord) - 1
                    If aStructFillTableWord(i).FindString IsNot Nothing Then
                        ' An element with no FindString is skipped. A FillString value of Nothing
                        ' replaces its search string with an empty string.
                        strCell = Replace(strCell, aStructFillTableWord(i).FindString, If(aStructFillTableWord(i).FillString(k), ""))
                    End If
                Next
                objTable.Rows(nRowTemplate).Cells(j).Range.Text = strCell
            Next
            nRowTemplate = nRowTemplate + 1
        Next
        objTable.Rows(nRowTemplate).Delete()

        Try
            ' A save error is reported, and the document is then closed and Word quit all the
            ' same.
            objDoc.Save()
        Catch exFS As Exception
            nErrorType = 8
            If blnMsgError Then
                Beep()
                MsgBox("Ошибка сохранения файла :" & vbCrLf & strFileName.Trim & vbCrLf & exFS.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
        End Try

        objDoc.Close(True)
        objWordApp.Quit(True)
        objDoc = Nothing
        objWordApp = Nothing

        FillTableInWordDoc = nErrorType

    End Function

End Module
