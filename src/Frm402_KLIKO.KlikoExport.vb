' Exports the 402 report to a text file for KLIKO and checks the mandatory fields of the marked
' banks, both by running a stored procedure through a SqlDataAdapter into a DataSet. ExportToKLIKO
' deletes any file at the path in tbPath and opens a writer in code page 866. It writes a <F402>
' header line, then one line per row returned by F402_EXPORT_KLIKO, each field quoted and
' comma-separated. F402_CHECK_FILL_NOT_NULL_FIELDS walks the bank grid and returns False at the
' first marked bank for which the check procedure returns rows. Both functions read the shared
' period in sYear and sMonth, the current user's UID, gConString and gCommandTimeout.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Frm402_KLIKO
    Inherits System.Windows.Forms.Form

    ' который содержит 
    ' в себе все grid columns (настраиваемых колонок)

    ' в табличном стиле

    ' ===================================================================================================
    ' Название   :  ExportToKLIKO
    ' Описание   :  Процедура экспорта отчетности 402-НИ в программу подготовки отчётности KLIKO
    ' Входные параметры:
    ' Выходные параметры: 0-не прошел; 1-успешно прошел
    ' Вызов      :
    ' ===================================================================================================
    Private Function ExportToKLIKO() As Boolean

        Dim ds As New DataSet
        Dim iRow As Integer											            ' индекс ячейки из ds
        Dim sw As StreamWriter												    ' запись в файл
        Dim sExportStr As String = ""										    ' строка на экспорт
        ' The function starts as True, and every failure path sets it to False before leaving.
        ExportToKLIKO = True

        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."

        Try
            ' An existing file is deleted first, and any error is swallowed, so a missing file
            ' does not stop the export.
            Kill(tbPath.Text.Trim)
        Catch ex As Exception
        End Try

        Try
            ' Append is False, so the writer overwrites the file rather than adding to it.
            sw = New StreamWriter(tbPath.Text.Trim, False, System.Text.Encoding.GetEncoding(866))   ' 866 - DOS кодировка
        Catch ex As Exception
            ExportToKLIKO = False
            StatusBarPanel1.Text = ""
            ' On an open failure the writer was never created, so the function leaves here before
            ' the Try whose Finally calls sw.Close.
            MsgError("Файл с экспортом данных не сформирован." & Chr(13) & Chr(10) &
                     "Ошибка открытия файла " & tbPath.Text.Trim & Chr(13) & Chr(10) &
                     "Возможно файл открыт или используется другим Пользователем или " &
                     "каталог, в котором формируется файл имеет разрешение только на чтение." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            Exit Function
        End Try

        Try
            ' The header is written before the query, so even an empty or failed export leaves
            ' this line in the file.
            sw.WriteLine("<F402>")

            Dim da As New SqlDataAdapter("EXECUTE F402_EXPORT_KLIKO  " &
                                                   "@UID      = @UID, " &
                                                   "@YEAR     = @YEAR , " &
                                                   "@MONTH    = @MONTH , " &
                                                   "@HEADER   = 0 ", gConString)           ' 0 - тянем вообще все коды в одном файле
            ' All three values are bound as parameters; the period strings are trimmed before they
            ' are bound.
            da.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            da.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
            da.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)

            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' With no rows the function returns False, but Finally still closes the writer and
            ' clears the status bar, leaving a file that holds only the <F402> line.
            If ds.Tables(0).Rows.Count = 0 Then
                ExportToKLIKO = False
                MsgBox("Данные для экспорта за указанный отчётный период отсутствуют.", 64, Me.Text)
                Exit Function
            Else

                ' ------------------------------------ собираем строку на экспорт
                For iRow = 0 To ds.Tables(0).Rows.Count - 1

                    sExportStr = ""
                    ' Only the part of REGNB after the first slash is exported: "1234/5" gives
                    ' "5". With no slash IndexOf gives -1, Substring(0) keeps the whole value, and
                    ' a trailing slash gives an empty field.
                    Dim iPos As Integer = ds.Tables(0).Rows(iRow)("REGNB").ToString.Trim.IndexOf("/")

                    ' Every field is wrapped in double quotes and followed by a comma, except the
                    ' last one on the line.
                    sExportStr = """" & ds.Tables(0).Rows(iRow)("REGNB").ToString.Trim.Substring(iPos + 1) & ""","
                    ' D_VAL is written as a two-digit day, a two-digit month and a four-digit
                    ' year, separated by dots.
                    sExportStr += """" & Format(ds.Tables(0).Rows(iRow)("D_VAL"), "dd.MM.yyyy") & ""","
                    sExportStr += """" & ds.Tables(0).Rows(iRow)("KOD_VAL").ToString.Trim & ""","
                    sExportStr += """" & FormatSumForXML3(Convert.ToDecimal(ds.Tables(0).Rows(iRow)("SUM_VAL"))) & ""","
                    sExportStr += """" & ds.Tables(0).Rows(iRow)("VID_USLUG").ToString.Trim & ""","
                    sExportStr += """" & ds.Tables(0).Rows(iRow)("VID_DIRECTION").ToString.Trim & ""","
                    sExportStr += """" & ds.Tables(0).Rows(iRow)("KODS").ToString.Trim & ""","

                    ' Each nullable column writes an empty quoted field when null, so every line
                    ' keeps the same number of fields.
                    If Not IsDBNull(ds.Tables(0).Rows(iRow)("BIK")) Then
                        sExportStr += """" & ds.Tables(0).Rows(iRow)("BIK").ToString.Trim & ""","
                    Else
                        sExportStr += """"","
                    End If

                    If Not IsDBNull(ds.Tables(0).Rows(iRow)("SWIFT_1")) Then
                        sExportStr += """" & ds.Tables(0).Rows(iRow)("SWIFT_1").ToString.Trim & ""","
                    Else
                        sExportStr += """"","
                    End If

                    If Not IsDBNull(ds.Tables(0).Rows(iRow)("SWIFT_2")) Then
                        sExportStr += """" & ds.Tables(0).Rows(iRow)("SWIFT_2").ToString.Trim & ""","
                    Else
                        sExportStr += """"","
                    End If

                    If Not IsDBNull(ds.Tables(0).Rows(iRow)("KODS_IN_BANK")) Then
                        sExportStr += """" & ds.Tables(0).Rows(iRow)("KODS_IN_BANK").ToString.Trim & ""","
                    Else
                        sExportStr += """"","
                    End If

                    If Not IsDBNull(ds.Tables(0).Rows(iRow)("OKPOR")) Then
                        sExportStr += """" & ds.Tables(0).Rows(iRow)("OKPOR").ToString.Trim & ""","
                    Else
                        sExportStr += """"","
                    End If

                    ' Only the free-text name and note columns pass through ChangeQuotes; code
                    ' columns are written as read.
                    sExportStr += """" & ChangeQuotes(ds.Tables(0).Rows(iRow)("NAMER").ToString.Trim) & ""","
                    ' This field is always empty but still written, so the fields after it stay in
                    ' their positions.
                    sExportStr += """"","      ' IDN

                    If Not IsDBNull(ds.Tables(0).Rows(iRow)("PRIM_USLUG")) Then
                        sExportStr += """" & ChangeQuotes(ds.Tables(0).Rows(iRow)("PRIM_USLUG").ToString.Trim) & ""","
                    Else
                        sExportStr += """"","
                    End If

                    If Not IsDBNull(ds.Tables(0).Rows(iRow)("PRIM_NAMEP")) Then
                        sExportStr += """" & ChangeQuotes(ds.Tables(0).Rows(iRow)("PRIM_NAMEP").ToString.Trim) & ""","
                    Else
                        sExportStr += """"","
                    End If

                    If Not IsDBNull(ds.Tables(0).Rows(iRow)("PRIM_NAMEB")) Then
                        ' The last field has no trailing comma, which ends the record.
                        sExportStr += """" & ChangeQuotes(ds.Tables(0).Rows(iRow)("PRIM_NAMEB").ToString.Trim) & """"
                    Else
                        sExportStr += """"""
                    End If

                    sw.WriteLine(sExportStr)
                Next iRow
            End If

        Catch ex As Exception
            ' Lines written before the error stay in the file, and Finally still closes the
            ' writer.
            ExportToKLIKO = False
            MsgError("Ошибка при выполнении экспорта информации в программу подготовки отчётности KLIKO." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            Exit Function
        Finally
            sw.Close()
            StatusBarPanel1.Text = ""
        End Try

    End Function

    ' ===================================================================================================
    ' Название   :  F402_CHECK_FILL_NOT_NULL_FIELDS
    ' Описание   :  Контроль - проверка на заполнение представленных 402-НИ обязательных полей
    ' Входные параметры:
    ' Выходные параметры:
    ' Вызов      :
    ''===================================================================================================
    Private Function F402_CHECK_FILL_NOT_NULL_FIELDS() As Boolean

        Dim ds As New DataSet
        Dim i As Integer

        Try
            ' Starts as True, so with no marked banks, or with none that returns rows, the check
            ' passes.
            F402_CHECK_FILL_NOT_NULL_FIELDS = True  'Проходят проверку

            ' The loop covers grid rows 0 to lngBANKSCount - 1, and only rows whose MARK cell
            ' converts to True are checked.
            For i = 0 To lngBANKSCount - 1
                If Convert.ToBoolean(grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then

                    Dim daAny As New SqlDataAdapter("EXECUTE F402_CHECK_FILL_NOT_NULL_FIELDS @BANK_ID = @BANK_ID, " &
                                                "@UID     = @UID, " &
                                                "@YEAR    = @YEAR, " &
                                                "@MONTH   = @MONTH", gConString)
                    ' Column indexes are looked up by name in the ts table style on each pass, so
                    ' the grid's column order does not matter.
                    daAny.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                    daAny.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                    daAny.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(sYear))
                    daAny.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(sMonth))
                    ds.Clear()
                    daAny.SelectCommand.CommandTimeout = gCommandTimeout
                    ds.Clear()
                    ' The DataSet is reused across banks, and the Clear calls before Fill drop the
                    ' previous bank's rows.
                    daAny.Fill(ds)

                    ' Any returned row fails the whole check at once, so banks after this one are
                    ' not queried.
                    If ds.Tables(0).Rows.Count > 0 Then
                        F402_CHECK_FILL_NOT_NULL_FIELDS = False
                        Exit Function
                    End If
                End If
            Next

        Catch ex As Exception
            ' An exception also fails the check, and the message includes the full exception text.
            F402_CHECK_FILL_NOT_NULL_FIELDS = False
            MsgBox("Ошибка при контроле информации. Выполнение хранимой процедуры F402_CHECK_FILL_NOT_NULL_FIELDS." & Chr(13) & Chr(10) & ex.ToString)
            gConString.Close()
            Exit Function
        End Try
    End Function

End Class
