Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports ClosedXML.Excel
Imports BCCAS

Partial Public Class Frm402_KLIKO
    Inherits System.Windows.Forms.Form

#Region " Экспорт в программу подготовки отчётности KLIKO января 2013 года и далее "
    ''' <summary>
    ''' Writes "&lt;F402&gt;", then one row per section 1 record, then "&lt;F402_R2&gt;" and the
    ''' section 2 rows; no closing tag is written. Each row holds 17 double-quoted fields in a fixed
    ''' order. Section 2 uses F402_KODOP in place of VID_USLUG and PRIM_GOAL, PRIM_KODS in place of
    ''' PRIM_NAMEB, PRIM_IN_PART_BANK_USLUG. Field order is the file layout, so fields must not be
    ''' reordered.
    ''' </summary>
    Private Function ExportToKLIKO_After010113() As Boolean

        'Экспортируем информацию в программу подготовки отчётности KLIKO
        'Вернёт:
        '   True - экспорт выполнен успешно
        '   False - экспорт не выполён или выполнен неуспешно

        Dim DS As New DataSet   'Dataset, в который будут считаны загрузочные записи

        Dim l As Integer 'Счётчик цикла по строкам
        Dim objWriter As StreamWriter

        Dim sRec As String = ""
        Dim l_kavich As Integer
        Dim blnData As Boolean = True
        Dim boolResult As Boolean = True

        Dim sChange As String

        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."

        'Удаляем предыдущий файл если существует
        '==========================================================================================
        Try
            ' Kill throws when the file does not exist; the error is ignored so a first run goes
            ' on. A locked file is reported by the open below instead.
            Kill(Me.tbPath.Text.Trim)
        Catch ex As Exception
        End Try

        'Открываем файл на запись
        '==========================================================================================
        Try
            ' Code page 866 is the DOS Cyrillic encoding, so characters outside it cannot be
            ' written as they are. Append is False, so any remaining file is overwritten.
            objWriter = New StreamWriter(Me.tbPath.Text.Trim, False, System.Text.Encoding.GetEncoding(866))
        Catch ex As Exception
            boolResult = False
            ' Cleared here because the export stops before the Finally of section 2 could do it.
            StatusBarPanel1.Text = ""
            MsgError("Файл с экспортом данных не сформирован." & vbNewLine &
                        "Ошибка открытия файла " & Me.tbPath.Text.Trim & vbNewLine &
                        "Возможно файл открыт или используется другим Пользователем" &
                        " или каталог, в котором формируется файл имеет разрешение только на чтение." & vbNewLine &
                        ex.ToString, Me.Text)
            ' Nothing has been written yet; the function returns False.
            Exit Function
        End Try

        '=========================
        '=== Формируем 1 раздел ===
        '=========================
        Try
            'Записываем тег начала выгрузки
            objWriter.WriteLine("<F402>")

            'Записываем данные 1-го раздела
            Dim SCmd As New SqlDataAdapter("EXECUTE F402_EXPORT_KLIKO  @UID                = " & Current.User.UID.ToString &
                               ", @YEAR               = @pYEAR" &
                               " , @MONTH              = @pMONTH" &
                               " , @HEADER             = " & "0" &
                               ",  @RAZDEL             = '1'" &
                               ",  @PR_FILL_SWIFT_9_11 = " & IIf(blnAutoFillSwiftXXX, "1", "0"), gConString)
            ' sYear and sMonth must be set before the export; Trim on Nothing throws and the
            ' section is reported as failed. UID and the SWIFT flag are put into the command text,
            ' while year and month go as parameters.
            SCmd.SelectCommand.Parameters.AddWithValue("@pYEAR", sYear.Trim)
            SCmd.SelectCommand.Parameters.AddWithValue("@pMONTH", sMonth.Trim)
            SCmd.SelectCommand.CommandTimeout = gCommandTimeout
            SCmd.Fill(DS)

            'Если по условиям отбора отсутсвуют записи
            If DS.Tables(0).Rows.Count = 0 Then
                ' This only records that section 1 is empty. The decision to stop is made after
                ' section 2 is read.
                blnData = False
            End If

            ' Any exception while building a row, such as a SUM_VAL that Decimal.Parse rejects,
            ' stops the whole section. The rows written before it stay in the file.
            For l = 0 To DS.Tables(0).Rows.Count - 1
                sRec = ""

                'Ищем "/" в номере платёжного документа
                l_kavich = DS.Tables(0).Rows(l).Item("REGNB").ToString.Trim.IndexOf("/")

                'Номер платёжного документа
                sRec = "" & ControlChars.Quote &
                           DS.Tables(0).Rows(l).Item("REGNB").ToString.Trim.Substring(l_kavich + 1) &
                       ControlChars.Quote & ","

                'Дата операции по курсу
                sRec = sRec & ControlChars.Quote & Format(DS.Tables(0).Rows(l).Item("D_VAL"), "dd.MM.yyyy") & ControlChars.Quote & ","

                'Код странового кода вылюты (по ОКВ)
                sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("KOD_VAL").ToString.Trim & ControlChars.Quote & ","

                'Сумма в тыс. долл. США (1/1000)
                sRec = sRec & ControlChars.Quote & FormatSumForXML3(Decimal.Parse(DS.Tables(0).Rows(l).Item("SUM_VAL"))) & ControlChars.Quote & ","

                'Код вида операции (экспорт, импорт)
                sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("VID_USLUG").ToString.Trim & ControlChars.Quote & ","

                'Код стороны перевода (внутри Банка, отправитель, получатель, через таможню)
                sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("VID_DIRECTION").ToString.Trim & ControlChars.Quote & ","

                'Код страны (код значения справочника "Страны мира")
                sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("KODS").ToString.Trim & ControlChars.Quote & ","

                'Код банка контрагента (Значение из справочника «Коды банков»)
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("BIK")) Then
                    sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("BIK").ToString.Trim & ControlChars.Quote & ","
                Else
                    ' A null BIK still gives an empty quoted field, so the field count stays the
                    ' same.
                    sRec = sRec & ControlChars.Quote & "" & ControlChars.Quote & ","
                End If

                ' Если Бик 998887777 нужно в этом случае выгружать подставить код страны в первый и оставленный в поле Б/C СВИФТ НЕ ЗАПОЛНЯТЬ
                ' при этом если есть SWIFT жать его не нужно

                If DS.Tables(0).Rows(l).Item("SWIFT_1").ToString.Trim = "" Then
                    ' With SWIFT_1 empty, the first BIC field gets F402_KODS only when BIK equals
                    ' Common.CORSCHET_CODE, and is empty otherwise. A non-empty SWIFT_1 is always
                    ' written as it stands.
                    sRec = sRec & ControlChars.Quote & IIf(DS.Tables(0).Rows(l).Item("BIK").ToString.Trim = Common.CORSCHET_CODE, DS.Tables(0).Rows(l).Item("F402_KODS").ToString.Trim, "") & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("SWIFT_1").ToString.Trim & ControlChars.Quote & ","
                End If

                'Если второе поле BIC пустое то выгружаем в него код страны
                If DS.Tables(0).Rows(l).Item("SWIFT_2").ToString.Trim = "" Then
                    ' This fills the second BIC field independently of the first. When both SWIFT
                    ' fields are empty and BIK matches, F402_KODS appears in both.
                    sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("F402_KODS").ToString.Trim & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("SWIFT_2").ToString.Trim & ControlChars.Quote & ","
                End If

                'Код страны местоположения банка контрагента (Код значения из раздела 1 «_Коды банков» или код страны, согласно значению справочника «Страны мира»)
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("KODS_IN_BANK")) Then
                    ' Bank country priority: KODS_IN_BANK, then INNR, then an empty field.
                    sRec = sRec & "" & ControlChars.Quote & DS.Tables(0).Rows(l).Item("KODS_IN_BANK").ToString.Trim & ControlChars.Quote & ","

                Else
                    'Последние четыре цифры БИК ГРЦБ соответствуют 4 кода страны значение которой содержит сумма номер счёта
                    If Not IsDBNull(DS.Tables(0).Rows(l).Item("INNR")) Then
                        sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("INNR").ToString.Trim & ControlChars.Quote & ","
                    Else
                        sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                    End If

                End If

                'Наименование обслуживаемого субъекта (отправителя/получателя). Из Свифта или Клиента УФЭБ (Наименование счета + Наименование клиента)
                sChange = DS.Tables(0).Rows(l).Item("NAMER").ToString.Trim
                ' NAMER is not checked for DBNull; DBNull.ToString returns an empty string, so a
                ' null name gives an empty field. Only free-text fields pass through ChangeQuotes;
                ' codes are written unchanged.
                sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","

                'Наименование плательщика. Из счета
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("NAMEP")) Then
                    sChange = DS.Tables(0).Rows(l).Item("NAMEP").ToString.Trim
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                End If

                'Производится выгрузка поля назначение платежа согласно подтвержденной проводке
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("AGREGATE")) Then
                    sChange = DS.Tables(0).Rows(l).Item("AGREGATE").ToString.Trim
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                End If

                'Характер валютной операции (Выгружается выбранное в проверке 402Р «Характер валюты»)
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("PRIM_USLUG")) Then
                    sChange = DS.Tables(0).Rows(l).Item("PRIM_USLUG").ToString.Trim
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                End If

                'Наименование банка (из Свифта или из Клиента УФЭБ (наименование))
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("PRIM_NAMEB")) Then
                    sChange = DS.Tables(0).Rows(l).Item("PRIM_NAMEB").ToString.Trim
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                End If

                'В случае если счет входит в доверительное управление в разделе 1 и услуги выполняются Банком на основании агентского договора в разделе 2 
                'заполняется доп. поле "Субъект внешнеэкономической деятельности в лице которого банком предоставляются  агентские услуги по расчетам" согласно данным, указанным банком
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("PRIM_IN_PART_BANK_USLUG")) Then
                    sChange = DS.Tables(0).Rows(l).Item("PRIM_IN_PART_BANK_USLUG").ToString.Trim
                    ' Each section 1 row ends with a comma after this last field; section 2 rows
                    ' do not.
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                End If


                'Записываем строку в файл
                objWriter.WriteLine(sRec)
            Next
        Catch ex As Exception
            ' This block has no Finally, so the writer must be closed here. The file keeps the tag
            ' and the rows already written, and the function returns False.
            boolResult = False
            MsgError("Ошибка при выполнении экспорта информации 1 раздела в программу подготовки отчётности KLIKO." & vbNewLine &
                     ex.ToString, Me.Text)
            objWriter.Close()
            StatusBarPanel1.Text = ""
            Exit Function
        End Try

        '=========================
        '=== Формируем 2 раздел ===
        '=========================
        Try
            ' Записываем тег второго раздела
            objWriter.WriteLine("<F402_R2>")

            'Записываем данные 2-го раздела
            Dim SCmd As New SqlDataAdapter("EXECUTE F402_EXPORT_KLIKO  @UID                = " & Current.User.UID.ToString &
                           ", @YEAR               = @pYEAR" &
                           " , @MONTH              = @pMONTH" &
                           " , @HEADER             = " & "0" &
                           ",  @RAZDEL             = '2'" &
                           ",  @PR_FILL_SWIFT_9_11 = " & IIf(blnAutoFillSwiftXXX, "1", "0"), gConString)
            ' Same procedure and arguments as section 1; only @RAZDEL differs.
            SCmd.SelectCommand.Parameters.AddWithValue("@pYEAR", sYear.Trim)
            SCmd.SelectCommand.Parameters.AddWithValue("@pMONTH", sMonth.Trim)
            SCmd.SelectCommand.CommandTimeout = gCommandTimeout
            ' Without Clear the section 2 rows would be added to the same Tables(0) after the
            ' section 1 rows, and section 1 would be written a second time. Clear empties the rows
            ' but keeps the columns.
            DS.Clear()
            SCmd.Fill(DS)

            'Если по условиям отбора отсутсвуют записи
            If DS.Tables(0).Rows.Count = 0 Then
                ' The no-data message needs both sections to be empty. If only section 2 is empty,
                ' its tag is still written and the export goes on.
                If blnData = False Then
                    boolResult = False
                    MsgBox("Данные для экспорта за указанный отчётный период отсутствуют.", vbInformation, Me.Text)
                    ' Exit Function returns False, the default of the function's result. Finally
                    ' still closes the writer, so a file holding just the two tags is left on
                    ' disk.
                    Exit Function
                End If
            End If

            For l = 0 To DS.Tables(0).Rows.Count - 1
                sRec = ""

                'Ищем "/" в номере платёжного документа
                l_kavich = DS.Tables(0).Rows(l).Item("REGNB").ToString.Trim.IndexOf("/")

                'Номер платёжного документа
                sRec = "" & ControlChars.Quote &
                           DS.Tables(0).Rows(l).Item("REGNB").ToString.Trim.Substring(l_kavich + 1) &
                       ControlChars.Quote & ","


                'Дата операции по курсу
                sRec = sRec & ControlChars.Quote & Format(DS.Tables(0).Rows(l).Item("D_VAL"), "dd.MM.yyyy") & ControlChars.Quote & ","

                'Код странового кода вылюты (по ОКВ)
                sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("KOD_VAL").ToString.Trim & ControlChars.Quote & ","

                'Сумма в тыс. долл. США (1/1000)
                sRec = sRec & ControlChars.Quote & FormatSumForXML3(Decimal.Parse(DS.Tables(0).Rows(l).Item("SUM_VAL"))) & ControlChars.Quote & ","

                'Граф.10 Код цели перевода (согласно справочнику)
                sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("F402_KODOP").ToString.Trim & ControlChars.Quote & ","

                'Код стороны перевода (внутри Банка, отправитель, получатель, через таможню)
                sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("VID_DIRECTION").ToString.Trim & ControlChars.Quote & ","

                'Код страны (код значения справочника "Страны мира")
                sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("KODS").ToString.Trim & ControlChars.Quote & ","

                'Код банка контрагента (Значение из справочника «Коды банков»)
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("BIK")) Then
                    sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("BIK").ToString.Trim & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & "" & ControlChars.Quote & ","
                End If

                ' Если Бик 998887777 нужно в этом случае выгружать подставить код страны в первый и оставленный в поле Б/C СВИФТ НЕ ЗАПОЛНЯТЬ
                ' при этом если есть SWIFT жать его не нужно

                If DS.Tables(0).Rows(l).Item("SWIFT_1").ToString.Trim = "" Then
                    sRec = sRec & ControlChars.Quote & IIf(DS.Tables(0).Rows(l).Item("BIK").ToString.Trim = Common.CORSCHET_CODE, DS.Tables(0).Rows(l).Item("F402_KODS").ToString.Trim, "") & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("SWIFT_1").ToString.Trim & ControlChars.Quote & ","
                End If

                'Если второе поле BIC пустое то выгружаем в него код страны
                If DS.Tables(0).Rows(l).Item("SWIFT_2").ToString.Trim = "" Then
                    sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("F402_KODS").ToString.Trim & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("SWIFT_2").ToString.Trim & ControlChars.Quote & ","
                End If

                'Код страны местоположения банка контрагента (Код значения из раздела 1 «_Коды банков» или код страны, согласно значению справочника «Страны мира»)
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("KODS_IN_BANK")) Then
                    sRec = sRec & "" & ControlChars.Quote & DS.Tables(0).Rows(l).Item("KODS_IN_BANK").ToString.Trim & ControlChars.Quote & ","
                Else
                    'Последние четыре цифры БИК ГРЦБ соответствуют 4 кода страны значение которой 
                    'содержит сумма номер счёта
                    If Not IsDBNull(DS.Tables(0).Rows(l).Item("INNR")) Then
                        sRec = sRec & ControlChars.Quote & DS.Tables(0).Rows(l).Item("INNR").ToString.Trim & ControlChars.Quote & ","
                    Else
                        sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                    End If
                End If


                'Наименование обслуживаемого субъекта (отправителя/получателя). Из Свифта или Клиента УФЭБ (Наименование счета + Наименование клиента)
                sChange = DS.Tables(0).Rows(l).Item("NAMER").ToString.Trim
                sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","

                'Наименование плательщика. Из счета
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("NAMEP")) Then
                    sChange = DS.Tables(0).Rows(l).Item("NAMEP").ToString.Trim
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                End If

                'Производится выгрузка поля назначение платежа согласно подтвержденной проводке
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("AGREGATE")) Then
                    sChange = DS.Tables(0).Rows(l).Item("AGREGATE").ToString.Trim
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                End If

                'Характер валютной операции (Выгружается выбранное в проверке 402Р «Характер валюты»)
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("PRIM_USLUG")) Then
                    sChange = DS.Tables(0).Rows(l).Item("PRIM_USLUG").ToString.Trim
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                End If

                'В графе 13 «Характер валютной операции (по логике) (Цель перевода)» (14) выгружаются коды цели перевода, согласно справочника
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("PRIM_GOAL")) Then
                    sChange = DS.Tables(0).Rows(l).Item("PRIM_GOAL").ToString.Trim
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote & ","
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote & ","
                End If

                'Показатель с 06.12.2018 выгружается согласно роли 14-го символа из 20-и знакового кода в отчет в раздел 2
                '14-й символ выгружаемый в отчет означает номер строки отчета для нарушений 1, 9 и 43
                'Этот показатель добавлен в 12-м поле
                If Not IsDBNull(DS.Tables(0).Rows(l).Item("PRIM_KODS")) Then
                    sChange = DS.Tables(0).Rows(l).Item("PRIM_KODS").ToString.Trim
                    ' Last field of a section 2 row, so no comma follows it.
                    sRec = sRec & ControlChars.Quote & ChangeQuotes(sChange) & ControlChars.Quote
                Else
                    sRec = sRec & ControlChars.Quote & ControlChars.Quote
                End If

                objWriter.WriteLine(sRec)
            Next
        Catch ex As Exception
            boolResult = False
            MsgError("Ошибка при выполнении экспорта информации 2 раздела в программу подготовки отчётности KLIKO." & vbNewLine &
                     ex.ToString, Me.Text)
            ' Finally below still runs after this Exit Function.
            Exit Function
        Finally
            ' This runs on every exit from the section 2 block, including the no-data exit and the
            ' error exit.
            objWriter.Close()
            StatusBarPanel1.Text = ""
        End Try

        ' Reached only when both sections were written. Every failure path leaves earlier through
        ' Exit Function, whose result is False, so this is True in practice.
        Return boolResult

    End Function
#End Region

End Class
