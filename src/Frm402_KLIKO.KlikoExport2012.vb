' Exports a reporting period's records from the database into a comma-separated text file at the
' path in tbPath, encoded in code page 866. Section 1 is always written under a "<F402>" line.
' Section 2 is added under "<F402_R2>" only when the month is 03, 06, 09 or 12. Both sections come
' from the stored procedure F402_EXPORT_KLIKO, called with @RAZDEL '1' or '2', and share one
' DataSet and one StreamWriter. The writer is closed on every exit after it opens, and the status
' bar is cleared on every exit after that point. The Boolean result tells the caller whether a
' file with data was produced.
Imports System.IO

Partial Public Class Frm402_KLIKO
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Returns True unless the file cannot be opened, a query or write throws, or neither section
    ''' yields rows. It reads sYear, sMonth, blnAutoFillSwiftXXX, gConString and gCommandTimeout
    ''' from outside this method.
    ''' </summary>
    Private Function ExportToKLIKO_After010112() As Boolean 'с 2012 года

        Dim sStr As String
        Dim iCnt As Integer
        Dim sw As StreamWriter
        Dim dsDataSet As New DataSet
        Dim sLine As String = ""
        Dim iIndex As Integer
        ' Stays True only if section 1 returns at least one row, so the later checks can tell
        ' whether the file holds any data rows.
        Dim sbCheckR2 As Boolean = True

        ' Optimistic default; each failure path below sets the result to False before leaving.
        ExportToKLIKO_After010112 = True

        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."

        Try
            ' Removes any earlier export first. Errors are ignored, so a missing file does not
            ' stop the export.
            Kill(tbPath.Text.Trim)
        Catch ExcpErr As Exception

        End Try
        Try
            ' False means overwrite rather than append. Code page 866 fixes the byte encoding of
            ' every line written below.
            sw = New StreamWriter(tbPath.Text.Trim, False, System.Text.Encoding.GetEncoding(866))

        Catch ExcpErr As Exception
            ' Nothing has been written yet, so there is no writer to close on this path.
            ExportToKLIKO_After010112 = False
            StatusBarPanel1.Text = ""
            MsgError("Файл с экспортом данных не сформирован." & Chr(13) & Chr(10) & _
                     "Ошибка открытия файла " & tbPath.Text.Trim & Chr(13) & Chr(10) & _
                     "Возможно файл открыт или используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & Chr(13) & Chr(10) & _
                     ExcpErr.ToString, Me.Text)
            Exit Function
        End Try

        Try

            ' Header line that marks the start of section 1 rows in the output.
            sw.WriteLine("<F402>")

            ' The user UID and the SWIFT auto-fill flag ("1" or "0") are concatenated into the
            ' command text. Year and month are bound as parameters below.
            sStr = _
"EXECUTE F402_EXPORT_KLIKO  @UID                = " & BCCAS.Current.User.UID.ToString & _
", @YEAR               = @pYear , @MONTH              = @pMonth" & _
" , @HEADER             = 0,  @RAZDEL             = '1',  @PR_FILL_SWIFT_9_11 = " & IIf(blnAutoFillSwiftXXX, "1", "0")
            Dim SqlComm As New SqlClient.SqlDataAdapter(sStr, gConString)
            SqlComm.SelectCommand.CommandTimeout = gCommandTimeout
            ' Year and month are trimmed strings. The same values drive the quarter-end test after
            ' this block.
            SqlComm.SelectCommand.Parameters.AddWithValue("@pYear", sYear.Trim)
            SqlComm.SelectCommand.Parameters.AddWithValue("@pMonth", sMonth.Trim)
            SqlComm.Fill(dsDataSet)
            ' An empty section 1 is not an error by itself; whether it ends the export depends on
            ' the month and on section 2.
            If dsDataSet.Tables(0).Rows.Count = 0 Then
                sbCheckR2 = False
            End If

            ' Each row becomes one line of 18 double-quoted, comma-separated fields in a fixed
            ' order. The last field has no trailing comma.
            For iCnt = 0 To dsDataSet.Tables(0).Rows.Count - 1 Step 1

                sLine = ""
                ' IndexOf gives -1 when REGNB has no "/", so Substring(0) keeps the whole value.
                ' For example, "123/4" is written as "4".
                iIndex = (dsDataSet.Tables(0).Rows(iCnt)("REGNB").ToString.Trim).IndexOf("/")
                sLine = Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("REGNB").ToString.Trim.Substring(iIndex + 1) & Chr(34) & ","
                ' Written as two-digit day, two-digit month and four-digit year, separated by
                ' dots.
                sLine = sLine & Chr(34) & Format(dsDataSet.Tables(0).Rows(iCnt)("D_VAL"), "dd.MM.yyyy") & Chr(34) & ","
                sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("KOD_VAL").ToString.Trim & Chr(34) & ","
                ' Convert.ToDecimal throws on a DBNull SUM_VAL. The Catch below then aborts the
                ' whole export.
                sLine = sLine & Chr(34) & FormatSumForXML3(Convert.ToDecimal(dsDataSet.Tables(0).Rows(iCnt)("SUM_VAL"))) & Chr(34) & ","
                sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("VID_USLUG").ToString.Trim & Chr(34) & ","
                sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("VID_DIRECTION").ToString.Trim & Chr(34) & ","
                sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("KODS").ToString.Trim & Chr(34) & ","

                ' Nullable columns are written as an empty quoted field "" so every line keeps the
                ' same field count.
                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("BIK")) Then
                    sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("BIK").ToString.Trim & Chr(34) & ","
                Else
                    sLine = sLine & Chr(34) & Chr(34) & ","
                End If

                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("SWIFT_1")) Then
                    sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("SWIFT_1").ToString.Trim & Chr(34) & ","
                Else
                    sLine = sLine & Chr(34) & Chr(34) & ","
                End If

                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("SWIFT_2")) Then
                    sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("SWIFT_2").ToString.Trim & Chr(34) & ","
                Else
                    sLine = sLine & Chr(34) & Chr(34) & ","
                End If

                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("KODS_IN_BANK")) Then
                    sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("KODS_IN_BANK").ToString.Trim & Chr(34) & ","
                Else
                    sLine = sLine & Chr(34) & Chr(34) & ","
                End If

                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("INNR")) Then
                    sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("INNR").ToString.Trim & Chr(34) & ","
                Else
                    sLine = sLine & Chr(34) & Chr(34) & ","
                End If

                ' NAMER is not null-checked. The free-text columns from here on pass through
                ' ChangeQuotes before being wrapped in quotes, while the code columns above do
                ' not.
                sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("NAMER").ToString.Trim) & Chr(34) & ","

                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("NAMEP")) Then
                    sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("NAMEP").ToString.Trim) & Chr(34) & ","
                Else
                    sLine = sLine & Chr(34) & Chr(34) & ","
                End If

                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("AGREGATE")) Then
                    sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("AGREGATE").ToString.Trim) & Chr(34) & ","
                Else
                    sLine = sLine & Chr(34) & Chr(34) & ","
                End If

                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("PRIM_USLUG")) Then
                    sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("PRIM_USLUG").ToString.Trim) & Chr(34) & ","
                Else
                    sLine = sLine & Chr(34) & Chr(34) & ","
                End If

                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("PRIM_NAMEB")) Then
                    sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("PRIM_NAMEB").ToString.Trim) & Chr(34) & ","
                Else
                    sLine = sLine & Chr(34) & Chr(34) & ","
                End If

                If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("PRIM_IN_PART_BANK_USLUG")) Then
                    ' Final field of the line, so no comma follows it.
                    sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("PRIM_IN_PART_BANK_USLUG").ToString.Trim) & Chr(34)
                Else
                    sLine = sLine & Chr(34) & Chr(34)
                End If

                ' WriteLine ends the record with the writer's default line terminator.
                sw.WriteLine(sLine)

            Next

        Catch ExcpErr As Exception
            ' Any failure in section 1 closes the writer and returns False without attempting
            ' section 2.
            ExportToKLIKO_After010112 = False
            MsgError("Ошибка при выполнении экспорта информации 1 раздела в программу подготовки отчётности KLIKO." & Chr(13) & Chr(10) & _
                     ExcpErr.ToString, Me.Text)
            sw.Close()
            StatusBarPanel1.Text = ""
            Exit Function
        End Try

        ' Exact string comparison against two-digit months. A month such as "3" is treated as a
        ' non-quarter month and skips section 2.
        If sMonth.Trim <> "03" AndAlso sMonth.Trim <> "06" AndAlso sMonth.Trim <> "09" AndAlso sMonth.Trim <> "12" Then

            ' In non-quarter months, section 1 is the only data source, so an empty section 1
            ' means the export failed.
            If Not sbCheckR2 Then
                ExportToKLIKO_After010112 = False
                MsgBox("Данные для экспорта за указанный отчётный период отсутствуют.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            End If
            ' Writer is closed here because the Else branch below is not reached in this case.
            sw.Close()
            StatusBarPanel1.Text = ""

        Else 'With 2012 month = 03;06;09;12

            Try

                ' Header line that marks the start of section 2 rows, appended after all section 1
                ' lines.
                sw.WriteLine("<F402_R2>")

                sStr = _
                "EXECUTE F402_EXPORT_KLIKO  @UID                = " & BCCAS.Current.User.UID.ToString & _
                ", @YEAR               = @pYear , @MONTH              = @pMonth" & _
                " , @HEADER             = 0,  @RAZDEL             = '2',  @PR_FILL_SWIFT_9_11 = " & IIf(blnAutoFillSwiftXXX, "1", "0")
                Dim SqlComm As New SqlClient.SqlDataAdapter(sStr, gConString)
                SqlComm.SelectCommand.CommandTimeout = gCommandTimeout
                SqlComm.SelectCommand.Parameters.AddWithValue("@pYear", sYear.Trim)
                SqlComm.SelectCommand.Parameters.AddWithValue("@pMonth", sMonth.Trim)

                ' Clears the rows left by section 1. Without this, Fill would add section 2 rows
                ' to the same table and section 1 rows would be written again.
                dsDataSet.Clear()
                SqlComm.Fill(dsDataSet)

                ' Fails only when both sections are empty. Exit Function inside Try still runs the
                ' Finally, so the writer is closed.
                If (dsDataSet.Tables(0).Rows.Count = 0) AndAlso (Not sbCheckR2) Then
                    ExportToKLIKO_After010112 = False
                    MsgBox("Данные для экспорта за указанный отчётный период отсутствуют.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Exit Function
                End If

                ' Same 18-field layout as section 1, except for three columns: field 5 comes from
                ' F402_KODOP, and the last two fields come from PRIM_GOAL and PRIM_KODS.
                For iCnt = 0 To dsDataSet.Tables(0).Rows.Count - 1 Step 1
                    sLine = ""
                    iIndex = dsDataSet.Tables(0).Rows(iCnt)("REGNB").ToString.Trim.IndexOf("/")
                    sLine = Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("REGNB").ToString.Trim.Substring(iIndex + 1) & Chr(34) & ","
                    sLine = sLine & Chr(34) & Format(dsDataSet.Tables(0).Rows(iCnt)("D_VAL"), "dd.MM.yyyy") & Chr(34) & ","
                    sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("KOD_VAL").ToString.Trim & Chr(34) & ","
                    sLine = sLine & Chr(34) & FormatSumForXML3(Convert.ToDecimal(dsDataSet.Tables(0).Rows(iCnt)("SUM_VAL"))) & Chr(34) & ","
                    ' Occupies the position that VID_USLUG holds in section 1 lines.
                    sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("F402_KODOP").ToString.Trim & Chr(34) & ","
                    sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("VID_DIRECTION").ToString.Trim & Chr(34) & ","
                    sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("KODS").ToString.Trim & Chr(34) & ","

                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("BIK")) Then
                        sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("BIK").ToString.Trim & Chr(34) & ","
                    Else
                        sLine = sLine & Chr(34) & Chr(34) & ","
                    End If

                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("SWIFT_1")) Then
                        sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("SWIFT_1").ToString.Trim & Chr(34) & ","
                    Else
                        sLine = sLine & Chr(34) & Chr(34) & ","
                    End If

                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("SWIFT_2")) Then
                        sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("SWIFT_2").ToString.Trim & Chr(34) & ","
                    Else
                        sLine = sLine & Chr(34) & Chr(34) & ","
                    End If

                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("KODS_IN_BANK")) Then
                        sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("KODS_IN_BANK").ToString.Trim & Chr(34) & ","
                    Else
                        sLine = sLine & Chr(34) & Chr(34) & ","
                    End If

                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("INNR")) Then
                        sLine = sLine & Chr(34) & dsDataSet.Tables(0).Rows(iCnt)("INNR").ToString.Trim & Chr(34) & ","
                    Else
                        sLine = sLine & Chr(34) & Chr(34) & ","
                    End If

                    sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("NAMER").ToString.Trim) & Chr(34) & ","

                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("NAMEP")) Then
                        sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("NAMEP").ToString.Trim) & Chr(34) & ","
                    Else
                        sLine = sLine & Chr(34) & Chr(34) & ","
                    End If

                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("AGREGATE")) Then
                        sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("AGREGATE").ToString.Trim) & Chr(34) & ","
                    Else
                        sLine = sLine & Chr(34) & Chr(34) & ","
                    End If

                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("PRIM_USLUG")) Then
                        sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("PRIM_USLUG").ToString.Trim) & Chr(34) & ","
                    Else
                        sLine = sLine & Chr(34) & Chr(34) & ","
                    End If

                    ' PRIM_GOAL and PRIM_KODS take the places of PRIM_NAMEB and
                    ' PRIM_IN_PART_BANK_USLUG from section 1.
                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("PRIM_GOAL")) Then
                        sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("PRIM_GOAL").ToString.Trim) & Chr(34) & ","
                    Else
                        sLine = sLine & Chr(34) & Chr(34) & ","
                    End If

                    If Not IsDBNull(dsDataSet.Tables(0).Rows(iCnt)("PRIM_KODS")) Then
                        sLine = sLine & Chr(34) & ChangeQuotes(dsDataSet.Tables(0).Rows(iCnt)("PRIM_KODS").ToString.Trim) & Chr(34)
                    Else
                        sLine = sLine & Chr(34) & Chr(34)
                    End If

                    sw.WriteLine(sLine)

                Next

            Catch ExcpErr As Exception
                ' Section 1 lines already written stay in the file. The False result still reports
                ' the export as failed.
                ExportToKLIKO_After010112 = False
                MsgError("Ошибка при выполнении экспорта информации 2 раздела в программу подготовки отчётности KLIKO." & Chr(13) & Chr(10) & _
                         ExcpErr.ToString, Me.Text)
            Finally
                ' Runs on success, exception and early exit alike, so the writer is closed exactly
                ' once on the quarter-month path.
                sw.Close()
                StatusBarPanel1.Text = ""
            End Try

        End If 'With 2012 month = 03;06;09;12

    End Function

End Class
