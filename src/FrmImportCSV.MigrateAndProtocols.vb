' Loads delimited text files of currency-control records into the database line by line and writes
' a readable protocol of the outcome. Each loader opens the file in a code page chosen by
' gCSVFormatFile and splits every non-blank line on the characters of Razdelitel. It passes the
' fields to a per-record SQL routine, and on a nonzero return code hands that code to the matching
' Protokol_ routine, which turns it into a message through PrintStroka. Rejected raw lines are
' also written to NumItogFile, while BadRec, the progress bar and LblItogi are form state updated
' after each line. The passport loader can also stop on a dialog for each line, letting the user
' confirm or edit the passport number, skip the line or abort the run.
Partial Public Class FrmImportCSV
    Inherits System.Windows.Forms.Form

#Region "Migrate_from_File(OPL) Перенос информации из текстового файла в таблицы валютных операций"
    ''' <summary>
    ''' Reads the payment file at nameFile and loads each non-blank line through OPL_to_SQL,
    ''' returning BadRec, the number of rejected lines, so zero means every line loaded.
    ''' CountRecInFile must already hold the line count, since it sets the progress bar range and
    ''' every total printed.
    ''' </summary>
    Private Function Migrate_from_File_OPL(ByVal nameFile As String) As Integer

        Dim Marker As Integer
        Dim RC As Integer
        Dim Data() As String
        Dim vRazdelitel() As Char
        ' Every character of Razdelitel acts as a separate delimiter for Split, so a value such as
        ' ";," splits on either character.
        vRazdelitel = Razdelitel.ToCharArray()
        Dim strin As String = ""
        Dim FileREAD As System.IO.StreamReader

        ' BadRec is form-level state shared with the totals below; resetting it here keeps an
        ' earlier run's rejects out of this file's figures.
        BadRec = 0

        ' The file encoding follows the global format setting: code page 1251 when it is exactly
        ' "Windows", code page 866 for any other value.
        If gCSVFormatFile = "Windows" Then
            FileREAD = New IO.StreamReader(nameFile, System.Text.Encoding.GetEncoding(1251))
        Else
            FileREAD = New IO.StreamReader(nameFile, System.Text.Encoding.GetEncoding(866))
        End If

        ProgressBarCountRec.Minimum = 0
        ProgressBarCountRec.Maximum = CountRecInFile

        ' The header is written before any line is read, so even an empty file produces a header
        ' and a zero summary in the protocol.
        PrintStroka("-------------------------------------------------------------------")
        PrintStroka("   Протокол загрузки информации Платежей")
        PrintStroka("   из текстового файла в базу данных валютного контроля")
        PrintStroka("   от " & Now.ToString)
        PrintStroka("-------------------------------------------------------------------")
        ' Each processed line leaves strin as "", so the Loop Until test stops only when ReadLine
        ' returns Nothing at end of file.
        Do
            strin = FileREAD.ReadLine()
            If IsNothing(strin) = False Then
                ' Empty or whitespace-only lines are skipped without advancing Marker, so Marker
                ' is the ordinal among non-blank lines, not the physical line number in the file.
                If strin.Trim.Length > 0 Then
                    Marker = Marker + 1
                    ' Split keeps empty fields, so "a;;c" gives three elements with an empty
                    ' middle one, and field positions stay aligned with the record layout.
                    Data = strin.Split(vRazdelitel)

                    ' A return of 0 means the record was stored; any other value is a code that
                    ' Protokol_OPL translates into a message.
                    RC = OPL_to_SQL(Data, Marker)

                    If RC <> 0 Then
                        ' Each summary field is guarded by the array length so a short line can
                        ' still be reported; with a 5-field line, for example, Data(5), Data(9)
                        ' and Data(12) are absent and show the placeholder text instead of
                        ' throwing.
                        Protokol_OPL("Строка № " + Marker.ToString.PadRight(6), RC, vbNewLine + sParagraf & "Базовый номер Клиента  : " & If(Data.Length < 1, "[значение не задано]", Data(0)) & vbNewLine + _
                                                                        sParagraf & "Номер УК               : " & If(Data.Length < 10, "[значение не задано]", Data(9)) & vbNewLine + _
                                                                         sParagraf & "Дата платежа           : " & If(Data.Length < 13, "[значение не задано]", Data(12)) & vbNewLine + _
                                                                        sParagraf & "Направление            : " & If(Data.Length < 2, "[значение не задано]", Data(1)) & vbNewLine + _
                                                                        sParagraf & "Код вида операции      : " & If(Data.Length < 4, "[значение не задано]", Data(3)) & vbNewLine + _
                                                                        sParagraf & "Валюта платежа         : " & If(Data.Length < 5, "[значение не задано]", Data(4)) & vbNewLine + _
                                                                        sParagraf & "Сумма платежа          : " & If(Data.Length < 6, "[значение не задано]", Data(5)) & vbNewLine)
                        ' The raw line goes unchanged to NumItogFile, so rejected lines are
                        ' collected in their original form.
                        Print(NumItogFile, strin & vbNewLine)
                        BadRec += 1
                    Else
                        ' Successful lines reach the protocol only when chkOKInfo is ticked;
                        ' otherwise the protocol lists failures and totals alone.
                        If chkOKInfo.Checked = True Then
                            PrintStroka("---------------------------------------------------------------------------------")
                            PrintStroka("Строка № " + Marker.ToString.PadRight(6) + " Успешно загружено :" + vbNewLine + sParagraf & "Базовый номер Клиента  : " & If(Data.Length < 1, "[значение не задано]", Data(0)) & vbNewLine + _
                                         sParagraf & "Номер УК               : " & If(Data.Length < 10, "[значение не задано]", Data(9)) & vbNewLine + _
                                           sParagraf & "Дата платежа           : " & If(Data.Length < 13, "[значение не задано]", Data(12)) & vbNewLine + _
                                          sParagraf & "Направление            : " & If(Data.Length < 2, "[значение не задано]", Data(1)) & vbNewLine + _
                                          sParagraf & "Код вида операции      : " & If(Data.Length < 4, "[значение не задано]", Data(3)) & vbNewLine + _
                                          sParagraf & "Валюта платежа         : " & If(Data.Length < 5, "[значение не задано]", Data(4)) & vbNewLine + _
                                          sParagraf & "Сумма платежа          : " & If(Data.Length < 6, "[значение не задано]", Data(5)) & vbNewLine)

                        End If


                    End If
                    ReDim Data(0)
                    strin = ""
                    ' The bar follows Marker, the count of non-blank lines handled so far, against
                    ' the Maximum set from CountRecInFile.
                    ProgressBarCountRec.Value = Marker
                    ProgressBarCountRec.Refresh()
                    ' The success figure is CountRecInFile minus BadRec, derived from the total
                    ' rather than counted; Refresh repaints the label at once, so progress shows
                    ' while this loop keeps the form busy.
                    LblItogi.Text = "Всего записей " + CountRecInFile.ToString + " Успешно обработано " + (CountRecInFile - BadRec).ToString + " Отвергнуто " + BadRec.ToString
                    LblItogi.Refresh()

                End If
            End If


        Loop Until strin Is Nothing

        ' The same totals are shown once more after the loop and written as the closing protocol
        ' line.
        LblItogi.Text = "Всего записей " + CountRecInFile.ToString + " Успешно обработано " + (CountRecInFile - BadRec).ToString + " Отвергнуто " + BadRec.ToString
        LblItogi.Refresh()
        PrintStroka("------------------------------------------------------------------------------")
        PrintStroka("Всего записей " + CountRecInFile.ToString + " Успешно обработано " + (CountRecInFile - BadRec).ToString + " Отвергнуто " + BadRec.ToString)
        FileREAD.Close()
        ' The bar returns to 0 after the reader is closed, leaving the form ready for the next
        ' file.
        ProgressBarCountRec.Value = 0
        ProgressBarCountRec.Refresh()
        Return BadRec

    End Function
#End Region

#Region "Migrate_from_File(ValOpr) Перенос информации из текстового файла в таблицы справки о валютных операциях"

    ''' <summary>
    ''' Builds the descriptive block appended to passport protocol entries from fields 0, 3, 18, 19
    ''' and 20 of a split line, each on its own line after sParagraf.
    ''' </summary>
    Private Function GetAttributes(ByVal Data() As String) As String
        Dim FIOSotr As String = ""
        Dim nCountry As String = ""
        Dim TextPayment As String = ""
        Dim strDateCreate As String = ""
        Dim strDateDoc As String = ""
        ' The reads run in order inside one Try, so a short line keeps the fields read before the
        ' first missing index and leaves the rest as "": with 10 fields, Data(0) and Data(3)
        ' appear and the last three labels are empty. The exception is swallowed so building a
        ' report never fails.
        Try

            FIOSotr = Data(0)
            nCountry = Data(3)
            TextPayment = Data(18)
            strDateCreate = Data(19)
            strDateDoc = Data(20)
        Catch ex As Exception

        End Try
        Return vbNewLine + sParagraf & "Базовый номер Клиента  " & FIOSotr & vbNewLine + _
                           sParagraf & "Номер ПС " & nCountry & vbNewLine + _
                           sParagraf & "Номер контракта  " & TextPayment & vbNewLine + _
                           sParagraf & "Дата контракта  " & strDateCreate & vbNewLine + _
                           sParagraf & "Валюта контракта  " & strDateDoc & vbNewLine

    End Function

    ''' <summary>
    ''' Loads passport lines through PS_to_SQL and returns the number of rejected lines. Unlike the
    ''' payment loader it counts successes separately in SuccessRec, and for one bank registration
    ''' number it may show FrmImportPS for each line before loading it.
    ''' </summary>
    Private Function Migrate_from_File_PS(ByVal nameFile As String) As Integer

        Dim i As Integer
        Dim Marker As Integer
        Dim RC As Integer

        Dim Data() As String

        Dim vRazdelitel() As Char
        Dim strin As String = ""
        Dim FileREAD As System.IO.StreamReader
        ' Every character of Razdelitel is a separate delimiter, as in the payment loader.
        vRazdelitel = Razdelitel.ToCharArray()
        BadRec = 0
        strin = ""

        ' Code page 1251 for "Windows", code page 866 otherwise, matching the payment loader.
        If gCSVFormatFile = "Windows" Then
            FileREAD = New IO.StreamReader(nameFile, System.Text.Encoding.GetEncoding(1251))
        Else
            FileREAD = New IO.StreamReader(nameFile, System.Text.Encoding.GetEncoding(866))
        End If

        ProgressBarCountRec.Minimum = 0
        ProgressBarCountRec.Maximum = CountRecInFile

        PrintStroka("------------------------------------------------------------------")
        PrintStroka("   Протокол загрузки Паспортов сделок  от " & Now.ToString)
        PrintStroka("------------------------------------------------------------------")
        ' SuccessRec counts only lines that PS_to_SQL accepted, so lines the user skips in the
        ' dialog count as neither success nor reject.
        Dim SuccessRec As Integer = 0

        ' One dialog instance serves every line and keeps its RC, text boxes, Location and
        ' txtError visibility between lines; it is disposed after the loop.
        Dim FrmImportPS As New FrmImportPS
        ' Becomes True once the dialog returns RC 1; after that the dialog is not shown again and
        ' the remaining lines load with Data(3) as read from the file.
        Dim ColichAccess As Boolean = False
        Do
            strin = FileREAD.ReadLine()
            If IsNothing(strin) = False Then

                If strin.Trim.Length > 0 Then
                    Marker = Marker + 1
                    Data = strin.Split(vRazdelitel)

                    ' RC is reset per line so a skip chosen for one line does not carry to the
                    ' next; when the dialog is not shown, 0 lets the line load directly.
                    FrmImportPS.RC = 0
                    'Для банка с этим регистрационным номером спрашиваем номер паспорта
                    If gBankRegNumber = "0354/0000" Then
                        If ColichAccess = False Then
                            Try
                                ' These five boxes are cleared first, so that when Substring
                                ' throws part-way, they do not keep parts of the previous line's
                                ' number.
                                FrmImportPS.tb18.Text = String.Empty
                                FrmImportPS.tb1013.Text = String.Empty
                                FrmImportPS.tb1518.Text = String.Empty
                                FrmImportPS.tb20.Text = String.Empty
                                FrmImportPS.tb22.Text = String.Empty

                                ' Data(3) is cut at fixed positions: characters 0 to 7, 9 to 12,
                                ' 14 to 17, and the single characters at 19 and 21, leaving out
                                ' positions 8, 13, 18 and 20. For "AAAAAAAA/BBBB/CCCC/D/E" the
                                ' boxes receive "AAAAAAAA", "BBBB", "CCCC", "D" and "E".
                                FrmImportPS.tb18.Text = Data(3).Substring(0, 8)
                                FrmImportPS.tb1013.Text = Data(3).Substring(9, 4)
                                FrmImportPS.tb1518.Text = Data(3).Substring(14, 4)
                                FrmImportPS.tb20.Text = CStr(Data(3)(19))
                                FrmImportPS.tb22.Text = CStr(Data(3)(21))
                            Catch ex As Exception
                                ' A number too short for these positions, or a line with fewer
                                ' than four fields, ends up here; after the message the dialog
                                ' still opens with whichever boxes were filled before the
                                ' exception.
                                MsgError("Не удалось считать номер Паспорта сделки. Проверьте текстовый файл на наличие ошибок.")
                            End Try

                            ' The first dialog opens at the form's default start position; later
                            ' ones use Manual, so they open at the dialog's current Location
                            ' instead of being placed again.
                            If Marker = 1 Then
                                FrmImportPS.ShowDialog()
                            Else
                                FrmImportPS.StartPosition = FormStartPosition.Manual
                                FrmImportPS.ShowDialog()
                            End If
                            ' The passport number is rebuilt from the five boxes joined with "/",
                            ' so user edits replace the value PS_to_SQL receives; untouched boxes
                            ' from the example above give back the original string.
                            Data(3) = FrmImportPS.tb18.Text + "/" + FrmImportPS.tb1013.Text + "/" + FrmImportPS.tb1518.Text + "/" + FrmImportPS.tb20.Text + "/" + FrmImportPS.tb22.Text

                        End If
                    End If
                    ' RC 2 skips only this line, with a protocol note naming the user, while RC 3
                    ' ends the whole run. Exit Do jumps straight to the summary, so later lines
                    ' are never read and fall into neither total.
                    Select Case FrmImportPS.RC
                        Case 2
                            PrintStroka("---------------------------------------------------------------------------------")
                            PrintStroka("Строка файла № " + Marker.ToString.PadRight(4) + String.Format("Отмена загрузки паспорта сделки Пользователем {0}:", Common.gAppUserName) + GetAttributes(Data))
                        Case 3
                            PrintStroka("---------------------------------------------------------------------------------")
                            PrintStroka("Строка файла № " + Marker.ToString.PadRight(4) + "Отмена процесса загрузки паспортов сделок Пользователем " + BCCAS.Current.User.Login)
                            Exit Do

                    End Select
                    ' Only RC 0 (no dialog, or a plain confirm) and RC 1 (confirm and stop asking)
                    ' load the line.
                    If FrmImportPS.RC = 0 Or FrmImportPS.RC = 1 Then
                        If FrmImportPS.RC = 1 Then ColichAccess = True

                        ' PS_to_SQL receives Data after any rewrite of Data(3) by the dialog.
                        RC = PS_to_SQL(Data, Marker)

                        If RC <> 0 Then
                            ' Failures are reported through Protokol_PS with the same attribute
                            ' block used for skips and successes, and the raw line goes to
                            ' NumItogFile.
                            Protokol_PS("Строка файла № " + Marker.ToString.PadRight(4), RC, GetAttributes(Data))
                            Print(NumItogFile, strin & vbNewLine)
                            BadRec += 1
                            ' txtError is switched on in the reused dialog, so it is visible the
                            ' next time the dialog opens for a following line.
                            FrmImportPS.txtError.Visible = True
                        Else 'OK
                            SuccessRec += 1
                            If chkOKInfo.Checked = True Then
                                PrintStroka("---------------------------------------------------------------------------------")
                                PrintStroka("Строка файла № " + Marker.ToString.PadRight(4) + " Успешно загружено :" + GetAttributes(Data))
                            End If
                        End If

                    End If
                    ' Data is replaced by a one-element array; the next Split assigns a fresh
                    ' array anyway.
                    ReDim Data(0)
                End If
                ' Unlike the payment loader, this reset and the progress and label updates also
                ' run for blank lines; Marker does not change for them, so the bar stays where it
                ' was.
                strin = ""
                ProgressBarCountRec.Value = Marker
                ProgressBarCountRec.Refresh()

                ' Successes come from SuccessRec here, so skipped lines make the success and
                ' reject figures add up to less than CountRecInFile.
                LblItogi.Text = "Всего записей " + CountRecInFile.ToString + " Успешно обработано " + SuccessRec.ToString + " Отвергнуто " + BadRec.ToString
                LblItogi.Refresh()
            End If
        Loop Until strin Is Nothing

        ' The summary is written on both paths, after end of file or after an abort through RC 3.
        PrintStroka("------------------------------------------------------------------------------")
        PrintStroka("Всего записей " + CountRecInFile.ToString + "    Успешно обработано " + SuccessRec.ToString + "    Отвергнуто " + BadRec.ToString)
        FileREAD.Close()
        ' The dialog was shown with ShowDialog, which does not dispose a form when it closes, so
        ' it is released here.
        FrmImportPS.Dispose()
        ProgressBarCountRec.Value = 0
        ProgressBarCountRec.Refresh()

        Return BadRec

    End Function
#End Region

#Region "Protokol_PD "

    ''' <summary>
    ''' Turns a return code from the confirming-documents loader into a protocol entry: a separator
    ''' line, then N_Str (the line label), the meaning of the code and Atribut describing the
    ''' record.
    ''' </summary>
    Private Sub Protokol_PD(ByVal N_Str As String, ByVal RC As Integer, ByVal Atribut As String)

        PrintStroka("---------------------------------------------------------------------------------")
        ' Codes step by 100 from 2000, and each names a missing or malformed parameter by its
        ' number in the record layout; code 10 is a general load error that appends strERROR_MSG.
        Select Case RC
            Case 10
                PrintStroka(N_Str + " Ошибка при загрузке информации :" + Atribut + vbNewLine + strERROR_MSG)
            Case 2000
                PrintStroka(N_Str + " Количество переданных параметров не соответствует количеству параметров, приведённому в Инструкции: " + Atribut)
            Case 2100
                PrintStroka(N_Str + " Количество переданных параметров превышает количество параметров, приведённых в Инструкции: " + Atribut)
            Case 2200
                PrintStroka(N_Str + " Не указан обязательный параметр №1 (Базовый идентификатор Клиента Банка): " + Atribut)
            Case 2300
                PrintStroka(N_Str + " Не указан обязательный параметр №2 (Номер Паспорта сделки): " + Atribut)
            Case 2400
                PrintStroka(N_Str + " Не указан обязательный параметр №3 (Дата заполнения справки): " + Atribut)
            Case 2500
                PrintStroka(N_Str + " Неверный формат обязательного параметра №3 (Дата заполнения справки): " + Atribut)
            Case 2600
                PrintStroka(N_Str + " Не указан обязательный параметр №4 (Дата оформления подтверждающего  документа): " + Atribut)
            Case 2700
                PrintStroka(N_Str + " Неверный формат обязательного параметра №4 (Дата оформления подтверждающего  документа): " + Atribut)
            Case 2800
                PrintStroka(N_Str + " Не указан обязательный параметр №5 (Код вида подтверждающего документа): " + Atribut)
            Case 2900
                PrintStroka(N_Str + " Не указан обязательный параметр №6 (Номер подтверждающего документа): " + Atribut)
            Case 3000
                PrintStroka(N_Str + " Не указан обязательный параметр №7 (Код валюты подтверждающего документа): " + Atribut)
            Case 3100
                PrintStroka(N_Str + " Не указан обязательный параметр №8 (Сумма в валюте подтверждающего документа): " + Atribut)
            Case 3200
                PrintStroka(N_Str + " Неверный формат параметра №14 (Дата представления справки в Банк): " + Atribut)
            Case 3300
                PrintStroka(N_Str + " Не указан обязательный параметр №22 (Технический номер справки о подтверждающих документах): " + Atribut)
            Case 3400
                PrintStroka(N_Str + " Не указан обязательный параметр №23 (Номер строки в справке о подтверждающих документах): " + Atribut)
            Case 3500
                PrintStroka(N_Str + " Неверный формат параметра №25 (Дата оформления документов, подтверждающих изменения для корректирующей справки): " + Atribut)
            Case 3600
                PrintStroka(N_Str + " Неверный формат параметра №27 (Ожидаемый срок): " + Atribut)
            Case 3700
                PrintStroka(N_Str + " Неверный формат параметра №30 (Дата принятия Справки Банком): " + Atribut)
            Case 3800
                PrintStroka(N_Str + " Не указан обязательный параметр №24 (Признак идентификации ПД по Инструкции № 117-И или Инструкции № 138-И ): " + Atribut)
            Case 3900
                PrintStroka(N_Str + " Неверный формат параметра №35 (Дата ввоза товаров): " + Atribut)
            Case 4000
                PrintStroka(N_Str + " Неверный формат параметра №36 (Дата представления заявления о ввозе товаров в налоговый орган): " + Atribut)
            Case 4100
                PrintStroka(N_Str + " Неверный формат параметра №37 (Дата уплаты косвенных налогов): " + Atribut)
            Case 4200
                PrintStroka(N_Str + " Неверный формат параметра №38 (Дата представления статистической формы): " + Atribut)
            Case 4300
                PrintStroka(N_Str + " Неверный формат параметра №40 (Порядковый номер корректировки): " + Atribut)
            Case 4400
                PrintStroka(N_Str + " Неверный формат параметра №41 (Дата заполнения СПД, ранее принятой банком УК): " + Atribut)
            ' An unknown code prints only its number, without N_Str or Atribut, so that entry does
            ' not say which line it belongs to.
            Case Else
                PrintStroka("Необработанный код возврата: " + RC.ToString())
        End Select
    End Sub
#End Region

#Region "Protokol_OPL "

    ''' <summary>
    ''' Message table for the payment codes returned by OPL_to_SQL. The same numbers mean different
    ''' parameters than in the other Protokol_ routines; 2300, for example, is the payment direction
    ''' here but the issuing bank's name in Protokol_PS.
    ''' </summary>
    Private Sub Protokol_OPL(ByVal N_Str As String, ByVal RC As Integer, ByVal Atribut As String)

        PrintStroka("---------------------------------------------------------------------------------")
        ' Code 10 adds strERROR_MSG after the attributes; 2000 and 2100 concern the field count,
        ' and 2200 onward each name one parameter of the payment layout.
        Select Case RC
            Case 10
                PrintStroka(N_Str + " Ошибка при загрузке информации :" + Atribut + vbNewLine + strERROR_MSG)
            Case 2000
                PrintStroka(N_Str + " Количество переданных параметров не соответствует количеству параметров, приведённому в Инструкции: " + Atribut)
            Case 2100
                PrintStroka(N_Str + " Количество переданных параметров превышает количество параметров, приведённых в Инструкции: " + Atribut)
            Case 2200
                PrintStroka(N_Str + " Не указан обязательный параметр №1 (Базовый идентификатор Клиента Банка): " + Atribut)
            Case 2300
                PrintStroka(N_Str + " Не указан обязательный параметр №2 (Признак (направление) платежа): " + Atribut)
            Case 2400
                PrintStroka(N_Str + " Не указан обязательный параметр №4 (Код вида валютной операции): " + Atribut)
            Case 2500
                PrintStroka(N_Str + " Не указан обязательный параметр №5 (Код валюты платежа): " + Atribut)
            Case 2600
                PrintStroka(N_Str + " Не указан обязательный параметр №6 (Сумма платежа): " + Atribut)
            Case 2700
                PrintStroka(N_Str + " Не указан обязательный параметр №9 (Код страны банка получателя (отправителя) платежа): " + Atribut)
            Case 2800
                PrintStroka(N_Str + " Неверный формат обязательного параметра №11 (Дата платёжного поручения): " + Atribut)
            Case 2900
                PrintStroka(N_Str + " Не указан обязательный параметр №13 (Дата платежа): " + Atribut)
            Case 3000
                PrintStroka(N_Str + " Неверный формат обязательного параметра №13 (Дата платежа): " + Atribut)
            Case 3100
                PrintStroka(N_Str + " Неверный формат параметра №28 (Дата валютирования (дата зачисления (списания) денежных средств на корреспондентский счёт)(для формы 0409402)): " + Atribut)
            Case 3200
                PrintStroka(N_Str + " Неверный формат параметра №35 (Дата представления Справки в Банк (Справки о валютных операциях или Справки о поступлении Валюты РФ)): " + Atribut)
            Case 3300
                PrintStroka(N_Str + " Неверный формат параметра №40 (Дата открытия счёта): " + Atribut)
            Case 3400
                PrintStroka(N_Str + " Не указан обязательный параметр №49 (Признак идентификации платежа по Инструкции № 117-И или Инструкции № 138-И ): " + Atribut)
            Case 3500
                PrintStroka(N_Str + " Неверный формат параметра №50 (Ожидаемый срок): " + Atribut)
            Case 3600
                PrintStroka(N_Str + " Неверный формат параметра №52 (Дата принятия Справки о валютной операции Банком третьего лица): " + Atribut)
            Case 3700
                PrintStroka(N_Str + " Неверный формат параметра №55 (Дата контракта (договора, соглашения, иного документа): " + Atribut)
            Case 3800
                PrintStroka(N_Str + " Неверный формат параметра №57 (Дата принятия Справки о валютных операциях Банком): " + Atribut)
            Case 3900
                PrintStroka(N_Str + " Неверный формат параметра №46 (Дата первоначального платежа (для формы 0409402)): " + Atribut)
            Case 4000
                PrintStroka(N_Str + " Неверный формат параметра №63 (Срок возврата аванса): " + Atribut)
            Case 4100
                PrintStroka(N_Str + " Неверный формат параметра №69 (Дата зачисления на счёт в УБ / внесения в кассу наличных средств): " + Atribut)
            Case 4200
                PrintStroka(N_Str + " Неверный формат параметра №71 (Дата ввоза наличных средств на территорию РФ): " + Atribut)
            ' As in the other tables, an unlisted code is printed without the line label.
            Case Else
                PrintStroka("Необработанный код возврата: " + RC.ToString())
        End Select

    End Sub

    ''' <summary>
    ''' Message table for currency-operation certificate codes. Codes 10, 2000 and 2100 share their
    ''' wording with the other tables, while 2200 onward follow this record's own parameter
    ''' numbering.
    ''' </summary>
    Private Sub Protokol_ValOpr(ByVal N_Str As String, ByVal RC As Integer, ByVal Atribut As String)

        PrintStroka("---------------------------------------------------------------------------------")
        Select Case RC
            Case 10
                PrintStroka(N_Str + " Ошибка при загрузке информации :" + Atribut + vbNewLine + strERROR_MSG)
            Case 2000
                PrintStroka(N_Str + " Количество переданных параметров не соответствует количеству параметров, приведённому в Инструкции: " + Atribut)
            Case 2100
                PrintStroka(N_Str + " Количество переданных параметров превышает количество параметров, приведённых в Инструкции: " + Atribut)
            Case 2200
                PrintStroka(N_Str + " Не указан обязательный параметр №1 (Базовый идентификатор Клиента Банка): " + Atribut)
            Case 2300
                PrintStroka(N_Str + " Неверный формат обязательного параметра №2 (Дата заполнения справки): " + Atribut)
            Case 2400
                PrintStroka(N_Str + " Неверный формат параметра №3 (Дата представления справки в Банк): " + Atribut)
            Case 2500
                PrintStroka(N_Str + " Неверный формат обязательного параметра №5 (Дата операции): " + Atribut)
            Case 2600
                PrintStroka(N_Str + " Не указан обязательный параметр №6 (Признак (направление) платежа): " + Atribut)
            Case 2700
                PrintStroka(N_Str + " Не указан обязательный параметр №7 (Код вида валютной операции): " + Atribut)
            Case 2800
                PrintStroka(N_Str + " Не указан обязательный параметр №8 (Код валюты операции): " + Atribut)
            Case 2900
                PrintStroka(N_Str + " Не указан обязательный параметр №9 (Сумма операции): " + Atribut)
            Case 3000
                PrintStroka(N_Str + " Неверный формат параметра №10 (Дата заявления о резервировании): " + Atribut)
            Case 3100
                PrintStroka(N_Str + " Не указан обязательный параметр №24 (Технический номер справки о валютной операции): " + Atribut)
            Case 3200
                PrintStroka(N_Str + " Не указан обязательный параметр №25 (Номер строки в справке о валютной операции): " + Atribut)
            Case 3300
                PrintStroka(N_Str + " Не указан обязательный параметр №26 (Признак оформления справки о валютной операции по форме Инструкции № 117-И или по форме Инструкции № 138-И): " + Atribut)
            Case 3400
                PrintStroka(N_Str + " Неверный формат параметра №29 (Дата оформления документов, подтверждающих изменения для корректирующей справки): " + Atribut)
            Case 3500
                PrintStroka(N_Str + " Неверный формат параметра №30 (Дата уведомления, распоряжения, расчётного или иного документа (графа 2 справки по форме Инструкции № 138-И)): " + Atribut)
            Case 3600
                PrintStroka(N_Str + " Неверный формат параметра №32 (Дата договора (контракта) (графа 8 справки по форме Инструкции № 138-И)): " + Atribut)
            Case 3700
                PrintStroka(N_Str + " Неверный формат параметра №33 (Ожидаемый срок): " + Atribut)
            Case 3800
                PrintStroka(N_Str + " Неверный формат параметра №34 (Дата принятия справки о валютной операции Банком): " + Atribut)
            Case 3900
                PrintStroka(N_Str + " Неверный формат параметра №35 (Дата принятия справки о валютной операции Банком третьего лица): " + Atribut)
            Case 4000
                PrintStroka(N_Str + " Неверный формат параметра №36 (Порядковый номер корректировки): " + Atribut)
            Case 4100
                PrintStroka(N_Str + " Неверный формат параметра №37 (Срок возврата аванса): " + Atribut)
            Case Else
                PrintStroka("Необработанный код возврата: " + RC.ToString())
        End Select
    End Sub

    ''' <summary>
    ''' Message table for the codes returned by PS_to_SQL. Besides missing and malformed parameters
    ''' it has separate codes for dates later than the current date, mostly in pairs: 2500 is a
    ''' signing date in the future and 2600 a bad format or value of that same date.
    ''' </summary>
    Private Sub Protokol_PS(ByVal N_Str As String, ByVal RC As Integer, ByVal Atribut As String)

        PrintStroka("---------------------------------------------------------------------------------")
        Select Case RC
            Case 10
                PrintStroka(N_Str + " Ошибка при загрузке информации :" + Atribut + vbNewLine + strERROR_MSG)
            Case 2000
                PrintStroka(N_Str + " Количество переданных параметров не соответствует количеству параметров, приведённому в Инструкции: " + Atribut)
            Case 2100
                PrintStroka(N_Str + " Количество переданных параметров превышает количество параметров, приведённых в Инструкции: " + Atribut)
            Case 2200
                PrintStroka(N_Str + " Не указан обязательный параметр №1 (Базовый идентификатор Клиента Банка): " + Atribut)
            Case 2300
                PrintStroka(N_Str + " Не указан обязательный параметр №2 (Наименование банка, оформившего ПС): " + Atribut)
            Case 2400
                PrintStroka(N_Str + " Не указан обязательный параметр №3 (Дата подписания ПС): " + Atribut)
            Case 2500
                PrintStroka(N_Str + " Дата подписания ПС больше текущей даты: " + Atribut)
            Case 2600
                PrintStroka(N_Str + " Неверный формат или значение даты подписания ПС: " + Atribut)
            Case 2700
                PrintStroka(N_Str + " Не указан обязательный параметр №4 (Номер ПС): " + Atribut)
            Case 2800
                PrintStroka(N_Str + " Не указан обязательный параметр №17 (Наименование иностранного контрагента): " + Atribut)
            Case 2900
                PrintStroka(N_Str + " Не указан обязательный параметр №18 (Код страны иностранного контрагента): " + Atribut)
            Case 3000
                PrintStroka(N_Str + " Не указан обязательный параметр №19 (Номер контракта (договора)): " + Atribut)
            Case 3100
                PrintStroka(N_Str + " Не указан обязательный параметр №20 (Дата подписания контракта (договора)): " + Atribut)
            Case 3200
                PrintStroka(N_Str + " Дата подписания контракта (договора) больше текущей даты: " + Atribut)
            Case 3300
                PrintStroka(N_Str + " Неверный формат или значение даты подписания контракта (договора): " + Atribut)
            Case 3400
                PrintStroka(N_Str + " Не указан обязательный параметр №21 (Код валюты цены контракта (договора)): " + Atribut)
            Case 3500
                PrintStroka(N_Str + " Не указан обязательный параметр №23 (Дата завершения исполнения обязательств): " + Atribut)
            Case 3600
                PrintStroka(N_Str + " Дата завершения исполнения обязательств больше текущей даты: " + Atribut)
            Case 3700
                PrintStroka(N_Str + " Неверный формат или значение даты завершения исполнения обязательств: " + Atribut)
            Case 3800
                PrintStroka(N_Str + " Дата представления резидентом документов для оформления ПС (раздел 7.1) больше текущей даты: " + Atribut)
            Case 3900
                PrintStroka(N_Str + " Неверный формат или значение даты представления резидентом документов для оформления ПС (раздел 7.1): " + Atribut)
            Case 4000
                PrintStroka(N_Str + " Дата направления резиденту оформленного ПС (раздел 7.2) больше текущей даты: " + Atribut)
            Case 4100
                PrintStroka(N_Str + " Неверный формат или значение даты направления резиденту оформленного ПС (раздел 7.2): " + Atribut)
            Case 4200
                PrintStroka(N_Str + " Дата, по состоянию на которую указывается начальная задолженность по основному долгу, больше текущей даты: " + Atribut)
            Case 4300
                PrintStroka(N_Str + " Неверный формат или значение даты, по состоянию на которую указывается начальная задолженность по основному долгу: " + Atribut)
            Case 4400
                PrintStroka(N_Str + " Дата подписи ПС уполномоченным лицом Клиента Банка, с правом первой подписи, больше текущей даты: " + Atribut)
            Case 4500
                PrintStroka(N_Str + " Неверный формат или значение даты подписи ПС уполномоченным лицом Клиента Банка, с правом первой подписи: " + Atribut)
            Case 4600
                PrintStroka(N_Str + " Дата подписи ПС уполномоченным лицом Клиента Банка, с правом второй подписи, больше текущей даты: " + Atribut)
            Case 4700
                PrintStroka(N_Str + " Неверный формат или значение даты подписи ПС уполномоченным лицом Клиента Банка, с правом второй подписи: " + Atribut)
            Case 4800
                PrintStroka(N_Str + " Дата подписи ПС уполномоченным лицом Банка больше текущей даты: " + Atribut)
            Case 4900
                PrintStroka(N_Str + " Неверный формат или значение даты подписи ПС уполномоченным лицом Банка: " + Atribut)
            Case 5000
                PrintStroka(N_Str + " Дата внесения записи в государственный реестр ОГРН Клиента Банка больше текущей даты: " + Atribut)
            Case 5100
                PrintStroka(N_Str + " Неверный формат или значение даты внесения записи в государственный реестр ОГРН Клиента Банка: " + Atribut)
            ' An unlisted code is printed without N_Str or Atribut, as in the other tables.
            Case Else
                PrintStroka("Необработанный код возврата: " + RC.ToString())
        End Select
    End Sub
#End Region


End Class
