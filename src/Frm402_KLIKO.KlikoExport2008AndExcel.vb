' Exports the form 0409402 data returned by the stored procedure F402_EXPORT_KLIKO in two ways,
' and lets the user view the preparation warnings log. ExportToKLIKO_After011008 writes the rows
' as a quoted, comma-separated text file in code page 866 at the path in tbPath.
' ExportKLIKOToExcel asks the same procedure for one section with headers and passes the result to
' ExportToExcel, naming the workbook after that path plus the section. Both take the period from
' sYear and sMonth and the user from BCCAS.Current.User.UID, and both clear StatusBarPanel1 in
' Finally. The warnings button works only after preparation has created F402WARN.TXT in the
' protocol directory.
Imports System.Data.SqlClient
Partial Public Class Frm402_KLIKO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When False, ExportKLIKOToExcel shows a message and returns before any database call.
    ''' </summary>
    Dim ExcelAvailable As Boolean

    ''' <summary>
    ''' Opens F402WARN.TXT in Notepad. It refuses when the protocol directory setting is blank, when
    ''' the directory does not exist, or when the file has not been produced yet.
    ''' </summary>
    Private Sub btnProtokol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtokol.Click
        Dim sErr As String = ""
        Dim sPath As String = ""

        If Len(Trim(gPathProtokol)) = 0 Then
            If Len(Trim(gPathProtokol)) = 0 Then
                sErr = sErr & "Не указан путь к каталогу протоколов." & Chr(13) & Chr(10)
            End If
            sErr = sErr & "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел ""Прочие каталоги для хранения и обработки информации"")." & Chr(13) & Chr(10) & "Повторите действия по подготовке информации для отчёта по форме 0409402."
            MsgBox(sErr, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' Dir with the Directory attribute returns an empty string when the path does not exist,
        ' so an empty result means the configured directory is missing.
        If Len(Trim(Dir(gPathProtokol, FileAttribute.Directory))) = 0 Then
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Try

            ' Adds a trailing backslash only when it is missing, so "C:\prot" and "C:\prot\" both
            ' lead to "C:\prot\F402WARN.TXT".
            If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
                sPath = gPathProtokol & "\"
            Else
                sPath = gPathProtokol
            End If

            If System.IO.File.Exists(sPath & "F402WARN.TXT") Then
                ' Shell starts Notepad without waiting and without taking focus, so the form stays
                ' usable.
                Shell("notepad.exe " & sPath & "F402WARN.TXT", AppWinStyle.NormalNoFocus)
            Else
                MsgBox("Сначала необходимо запустить на выполнение, подготовку информации для отчёта." _
                         , MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

        Catch ex As Exception
            MsgError("Ошибка при открытии файла." & sPath & "F402WARN.TXT" & Chr(13) & Chr(10) & ex.ToString(), Me.Text)
            Exit Sub
        End Try
    End Sub

    Private Sub ExportKLIKOToExcel(ByVal Razdel As String)
        Dim ds As New DataSet
        Dim cmd As SqlClient.SqlDataAdapter
        Dim cmd_text As String
        Dim sPathExcel As String

        ' An empty section becomes the literal text "NULL". It is sent as the @RAZDEL string value
        ' and also ends up in the workbook file name.
        If Razdel.Trim.Length = 0 Then Razdel = "NULL"

        If ExcelAvailable = False Then
            Beep()
            MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт данных в EXCEL..."
        Try
            ' @HEADER = 1 here, unlike the text export. PR_FILL_SWIFT_9_11 is written into the
            ' command text as a literal 1 or 0 taken from [GLOBAL].blnAutoFillSwiftXXX, while the
            ' other values go as parameters.
            cmd_text = "EXECUTE F402_EXPORT_KLIKO " _
                     & " @UID                = @UID" _
                     & ", @YEAR               = @YEAR" _
                     & ", @MONTH              = @MONTH" _
                     & ", @HEADER             = 1, " _
                     & " @RAZDEL             = @RAZDEL" _
                     & ", @PR_FILL_SWIFT_9_11 = " & IIf([GLOBAL].blnAutoFillSwiftXXX = True, "1", "0")
            cmd = New SqlClient.SqlDataAdapter(cmd_text, Common.gConString)
            cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim())
            cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim())
            cmd.SelectCommand.Parameters.AddWithValue("@RAZDEL", Razdel.Trim())
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(ds)

            If ds.Tables(0).Rows.Count > 0 Then
                ' The workbook path is tbPath with its extension replaced by the section and the
                ' Excel extension. For example, tbPath "C:\out\f402.txt" with Razdel "2" gives
                ' "C:\out\f4022." followed by VK.ExcelExt.
                sPathExcel = System.IO.Path.GetDirectoryName(tbPath.Text.Trim) & "\" & System.IO.Path.GetFileNameWithoutExtension(tbPath.Text.Trim) & Razdel.Trim & "." & VK.ExcelExt
                ExportToExcel(ds, True, sPathExcel, True)
                ' Forces a full collection and waits for finalizers, so objects left over from the
                ' export are finalized before the method returns.
                GC.Collect()
                GC.WaitForPendingFinalizers()
            Else
                StatusBarPanel1.Text = ""
                MsgBox("Данные " & Razdel.Trim & " раздела для экспорта в Excel за указанный отчётный период отсутствуют.", MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            StatusBarPanel1.Text = ""
            MsgBox("Ошибка чтения информации." & Chr(13) & Chr(10) & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        Finally
            StatusBarPanel1.Text = ""
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the full report data to the file in tbPath and returns True on success. It returns
    ''' False when the file cannot be opened, when the procedure returns no rows, or when reading or
    ''' writing fails, so callers should check the result before treating the file as ready.
    ''' </summary>
    Private Function ExportToKLIKO_After011008() As Boolean
        Dim ds As New DataSet
        Dim cmd As SqlClient.SqlDataAdapter
        Dim cmd_text As String
        Dim i As Integer
        Dim Str As String = ""
        Dim sr As System.IO.StreamWriter
        Dim tt As Integer

        ' The result starts as True; every failure path below sets it to False before leaving.
        ExportToKLIKO_After011008 = True
        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."
        Try
            ' Any existing file is deleted first, and errors from Kill, including a missing file,
            ' are ignored.
            Kill(tbPath.Text.Trim())
        Catch ex As Exception
        End Try
        Try
            ' Opens the file with code page 866 and append set to False, so any content left after
            ' the delete is overwritten.
            sr = New System.IO.StreamWriter(tbPath.Text.Trim, False, System.Text.Encoding.GetEncoding(866))
        Catch exp As Exception
            ExportToKLIKO_After011008 = False
            StatusBarPanel1.Text = ""
            MsgError("Файл с экспортом данных не сформирован." & Chr(13) & Chr(10) & "Ошибка открытия файла " & tbPath.Text.Trim() & Chr(13) & Chr(10) _
                      & "Возможно файл открыт или используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & Chr(13) & Chr(10) & exp.ToString(), Me.Text)
            Exit Function
        End Try
        Try
            ' The "<F402>" marker is written before the query, so an empty result leaves a file
            ' that holds only this line.
            sr.WriteLine("<F402>")
            ' Calls the same procedure as the Excel export, but with @HEADER = 0 and no @RAZDEL
            ' argument.
            cmd_text = "EXECUTE F402_EXPORT_KLIKO " _
                     & " @UID                = @UID" _
                     & ", @YEAR               = @YEAR" _
                     & ", @MONTH              = @MONTH" _
                     & ", @HEADER             = 0, " _
                     & " @PR_FILL_SWIFT_9_11 = " & IIf([GLOBAL].blnAutoFillSwiftXXX = True, "1", "0")

            cmd = New SqlClient.SqlDataAdapter(cmd_text, Common.gConString)
            cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim())
            cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim())
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(ds)

            If ds.Tables(0).Rows.Count = 0 Then
                ExportToKLIKO_After011008 = False
                MsgBox("Данные для экспорта за указанный отчётный период отсутствуют.", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If


            ' Each row becomes one line of 17 double-quoted, comma-separated fields in a fixed
            ' order. NULL in the optional columns becomes an empty pair of quotes, and the last
            ' field has no trailing comma.
            For i = 0 To ds.Tables(0).Rows.Count - 1
                Str = ""
                ' Only the part of REGNB after the first slash is kept, so "1234/5" gives "5".
                ' With no slash, IndexOf returns -1 and Substring(0) keeps the whole value.
                tt = ds.Tables(0).Rows(i)("REGNB").ToString.Trim.IndexOf("/")
                Str = "" & Chr(34) & ds.Tables(0).Rows(i)("REGNB").ToString.Trim.Substring(tt + 1) & Chr(34) & ","
                ' D_VAL is written as day.month.year, for example 05.03.2009.
                Str = Str & Chr(34) & Format(ds.Tables(0).Rows(i)("D_VAL"), "dd.MM.yyyy") & Chr(34) & ","
                Str = Str & Chr(34) & ds.Tables(0).Rows(i)("KOD_VAL").ToString.Trim & Chr(34) & ","
                ' SUM_VAL is converted to Decimal before formatting. A DBNull here throws, which
                ' ends the export through the Catch block.
                Str = Str & Chr(34) & FormatSumForXML3(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUM_VAL"))) & Chr(34) & ","
                Str = Str & Chr(34) & ds.Tables(0).Rows(i)("VID_USLUG").ToString.Trim & Chr(34) & ","
                Str = Str & Chr(34) & ds.Tables(0).Rows(i)("VID_DIRECTION").ToString.Trim & Chr(34) & ","
                Str = Str & Chr(34) & ds.Tables(0).Rows(i)("KODS").ToString.Trim & Chr(34) & ","
                If Not IsDBNull(ds.Tables(0).Rows(i)("BIK")) Then
                    Str = Str & Chr(34) & ds.Tables(0).Rows(i)("BIK").ToString.Trim & Chr(34) & ","
                Else
                    Str = Str & Chr(34) & Chr(34) & ","
                End If
                If Not IsDBNull(ds.Tables(0).Rows(i)("SWIFT_1")) Then
                    Str = Str & Chr(34) & ds.Tables(0).Rows(i)("SWIFT_1").ToString.Trim & Chr(34) & ","
                Else
                    Str = Str & Chr(34) & Chr(34) & ","
                End If
                If Not IsDBNull(ds.Tables(0).Rows(i)("SWIFT_2")) Then
                    Str = Str & Chr(34) & ds.Tables(0).Rows(i)("SWIFT_2").ToString.Trim & Chr(34) & ","
                Else
                    Str = Str & Chr(34) & Chr(34) & ","
                End If
                If Not IsDBNull(ds.Tables(0).Rows(i)("KODS_IN_BANK")) Then
                    Str = Str & Chr(34) & ds.Tables(0).Rows(i)("KODS_IN_BANK").ToString.Trim & Chr(34) & ","
                Else
                    Str = Str & Chr(34) & Chr(34) & ","
                End If
                If Not IsDBNull(ds.Tables(0).Rows(i)("OKPOR")) Then
                    Str = Str & Chr(34) & ds.Tables(0).Rows(i)("OKPOR").ToString.Trim & Chr(34) & ","
                Else
                    Str = Str & Chr(34) & Chr(34) & ","
                End If
                ' Text fields pass through Common.ChangeQuotes before being quoted. NAMER has no
                ' DBNull check, and DBNull.ToString yields an empty string.
                Str = Str & Chr(34) & Common.ChangeQuotes(ds.Tables(0).Rows(i)("NAMER").ToString.Trim) & Chr(34) & ","
                If Not IsDBNull(ds.Tables(0).Rows(i)("NAMEP")) Then
                    Str = Str & Chr(34) & Common.ChangeQuotes(ds.Tables(0).Rows(i)("NAMEP").ToString.Trim) & Chr(34) & ","
                Else
                    Str = Str & Chr(34) & Chr(34) & ","
                End If
                If Not IsDBNull(ds.Tables(0).Rows(i)("AGREGATE")) Then
                    Str = Str & Chr(34) & Common.ChangeQuotes(ds.Tables(0).Rows(i)("AGREGATE").ToString.Trim) & Chr(34) & ","
                Else
                    Str = Str & Chr(34) & Chr(34) & ","
                End If
                If Not IsDBNull(ds.Tables(0).Rows(i)("PRIM_USLUG")) Then
                    Str = Str & Chr(34) & Common.ChangeQuotes(ds.Tables(0).Rows(i)("PRIM_USLUG").ToString.Trim) & Chr(34) & ","
                Else
                    Str = Str & Chr(34) & Chr(34) & ","
                End If
                If Not IsDBNull(ds.Tables(0).Rows(i)("PRIM_NAMEB")) Then
                    Str = Str & Chr(34) & Common.ChangeQuotes(ds.Tables(0).Rows(i)("PRIM_NAMEB").ToString.Trim) & Chr(34)
                Else
                    Str = Str & Chr(34) & Chr(34)
                End If
                sr.WriteLine(Str)
            Next
        Catch ex As Exception
            ExportToKLIKO_After011008 = False
            MsgError("Ошибка при выполнении экспорта информации в программу подготовки отчётности KLIKO." & Chr(13) & Chr(10) & ex.ToString(), Me.Text)
            Exit Function
        Finally
            ' Closing flushes buffered lines to disk. It also runs on the no-rows exit.
            sr.Close()
            StatusBarPanel1.Text = ""
        End Try
    End Function

End Class
