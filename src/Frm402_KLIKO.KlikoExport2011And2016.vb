' Writes the form 402 data for a chosen year and month to a text file that the KLIKO reporting
' program imports, in code page 866 (DOS Cyrillic). Both functions follow the same path: delete
' the old file at tbPath, open a new writer, run the stored procedure F402_EXPORT_KLIKO through a
' SqlDataAdapter, and write one comma-separated line per row of the first result table, with every
' field in double quotes. ExportToKLIKO_After010111 writes one block under the marker <F402>.
' ExportToKLIKO_After010716 writes section 1 under <F402> and then section 2 under <F402_R2>. Both
' read the shared form state sYear, sMonth, blnAutoFillSwiftXXX, gConString and gCommandTimeout,
' and both show progress in StatusBarPanel1.
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS
Partial Public Class Frm402_KLIKO
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    Private Function ExportToKLIKO_After010111() As Boolean
        Dim dsExport As New DataSet
        Dim i As Integer
        Dim SR As StreamWriter
        Dim OutputLine As String = ""
        Dim pos As Integer

        ' The function name acts as the return variable. It starts as True, and every failure path
        ' below sets it to False before leaving.
        ExportToKLIKO_After010111 = True


        ' The status text is cleared again on every exit path: in the open-error handler and in
        ' the Finally block.
        Me.StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."

        Try
            ' Kill fails when the file does not exist. The empty Catch treats that as normal. The
            ' writer below opens with append set to False, so it overwrites an existing file
            ' anyway.
            Kill(Me.tbPath.Text.Trim)
        Catch ex As Exception
            ' формирование файла не требуется
        End Try

        Try
            ' If the path is empty, the directory is read-only, or another process holds the file,
            ' control goes to the Catch. The function then returns False before any query runs, so
            ' SR is never used unassigned.
            SR = New StreamWriter(Me.tbPath.Text.Trim, False, System.Text.Encoding.GetEncoding(866))
        Catch ex As Exception
            ExportToKLIKO_After010111 = False
            Me.StatusBarPanel1.Text = ""
            MsgError("Файл с экспортом данных не сформирован." & vbCrLf & _
                     "Ошибка открытия файла " & Me.tbPath.Text.Trim & vbCrLf & _
                     "Возможно файл открыт или используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & vbCrLf & _
                     ex.ToString, Me.Text)
            Exit Function
        End Try

        Try
            SR.WriteLine("<F402>")
            ' UID is placed in the command text as a literal, while year and month go in as
            ' parameters. IIf turns the auto-fill flag into the literal 1 or 0 for
            ' @PR_FILL_SWIFT_9_11. @HEADER is always 0 here.
            Dim adp As New SqlClient.SqlDataAdapter( _
      "EXECUTE F402_EXPORT_KLIKO " & _
      " @UID                = " & Current.User.UID.ToString & _
      ", @YEAR               = @YEAR" & _
      " , @MONTH              = @MONTH" & _
      " , @HEADER             = 0, " & _
     " @PR_FILL_SWIFT_9_11 = " & IIf(blnAutoFillSwiftXXX, "1", "0"), gConString)
            adp.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
            adp.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
            adp.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens and closes the connection itself. Only Tables(0) is read afterwards, so
            ' any further result sets the procedure returns are ignored.
            adp.Fill(dsExport)

            ' The <F402> marker has already been written at this point. Exit Function still runs
            ' the Finally block, so on an empty period the file is left holding only that marker
            ' line.
            If dsExport.Tables(0).Rows.Count = 0 Then
                ExportToKLIKO_After010111 = False
                MsgBox("Данные для экспорта за указанный отчётный период отсутствуют.", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If

            ' The fields are written in a fixed order, and the importing side depends on that
            ' position. Inserting or moving a field shifts every field after it.
            For i = 0 To dsExport.Tables(0).Rows.Count - 1
                OutputLine = ""
                ' IndexOf returns -1 when there is no slash. Substring(pos + 1) then becomes
                ' Substring(0) and keeps the whole value. For example, "ABC/12" is written as "12"
                ' and "1234" stays "1234".
                pos = dsExport.Tables(0).Rows(i).Item("REGNB").ToString.Trim.IndexOf("/")

                OutputLine = "" & _
                   """" & dsExport.Tables(0).Rows(i).Item("REGNB").ToString.Trim.Substring(pos + 1) & """" & _
                   ","
                ' D_VAL is formatted as two-digit day, two-digit month and four-digit year
                ' separated by dots.
                OutputLine += """" & Format(dsExport.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy") & """" & _
                    ","
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KOD_VAL").ToString.Trim & """" & _
                    ","
                ' Convert.ToDecimal throws on a DBNull SUM_VAL. The Catch below then ends the
                ' whole export with False, and the lines written so far stay in the file.
                OutputLine += """" & FormatSumForXML3(Convert.ToDecimal(dsExport.Tables(0).Rows(i).Item("SUM_VAL"))) & """" & _
                    ","
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("VID_USLUG").ToString.Trim & """" & _
                    ","
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("VID_DIRECTION").ToString.Trim & """" & _
                    ","
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KODS").ToString.Trim & """" & _
                    ","
                ' A NULL column becomes an empty quoted field followed by a comma ("",), so the
                ' field count per line stays the same whether or not a value is present.
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("BIK")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("BIK").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("SWIFT_1")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("SWIFT_1").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("SWIFT_2")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("SWIFT_2").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("KODS_IN_BANK")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KODS_IN_BANK").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("INNR")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("INNR").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                ' NAMER has no DBNull check, unlike the other name columns. Its ToString is passed
                ' through ChangeQuotes before it is wrapped in quotes, as every free-text field
                ' below is.
                OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("NAMER").ToString.Trim) & """" & _
                    ","

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("NAMEP")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("NAMEP").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("AGREGATE")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("AGREGATE").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("PRIM_USLUG")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("PRIM_USLUG").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("PRIM_NAMEB")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("PRIM_NAMEB").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                ' The last field has no trailing comma, so each line carries 18 fields separated
                ' by 17 commas.
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("PRIM_IN_PART_BANK_USLUG")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("PRIM_IN_PART_BANK_USLUG").ToString.Trim) & """"
                Else
                    OutputLine += """"""
                End If

                ' Lines are written one at a time as the loop runs. An exception partway through
                ' leaves the rows already written in the file.
                SR.WriteLine(OutputLine)
            Next

        Catch ex As Exception
            ' This covers query failures, missing columns in the result, and conversion errors on
            ' any row. The user sees the full exception text.
            ExportToKLIKO_After010111 = False
            MsgError("Ошибка при выполнении экспорта информации в программу подготовки отчётности KLIKO." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Finally also runs after the Exit Function on the empty-data path, so the writer is
            ' closed on every path once the file has been opened.
            SR.Close()
            Me.StatusBarPanel1.Text = ""
        End Try

    End Function

    ''' <summary>
    ''' Two-section variant. Section 1 adds KODOP after SUM_VAL, giving 19 fields. Section 2 uses
    ''' its own 19-field layout. The function returns False only when both sections are empty or
    ''' either section fails. One empty section on its own is allowed.
    ''' </summary>
    Private Function ExportToKLIKO_After010716() As Boolean
        Dim dsExport As New DataSet
        Dim i As Integer
        Dim SR As StreamWriter
        Dim OutputLine As String = ""
        Dim pos As Integer
        ' Rec_r2 records whether section 1 returned any rows. The section 2 block reads it to
        ' decide whether the whole period is empty.
        Dim Rec_r2 As Boolean = True

        ExportToKLIKO_After010716 = True
        Me.StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."


        Try
            Kill(Me.tbPath.Text.Trim)
        Catch ex As Exception
            ' формирование файла не требуется
        End Try

        Try
            SR = New StreamWriter(Me.tbPath.Text.Trim, False, System.Text.Encoding.GetEncoding(866))
        Catch ex As Exception
            ExportToKLIKO_After010716 = False
            Me.StatusBarPanel1.Text = ""
            MsgError("Файл с экспортом данных не сформирован." & vbCrLf & _
                     "Ошибка открытия файла " & Me.tbPath.Text.Trim & vbCrLf & _
                     "Возможно файл открыт или используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & vbCrLf & _
                     ex.ToString, Me.Text)
            Exit Function
        End Try

        Try
            SR.WriteLine("<F402>")
            ' Same call as in the single-section export, with @RAZDEL = '1' selecting the first
            ' section.
            Dim adp As New SqlClient.SqlDataAdapter( _
      "EXECUTE F402_EXPORT_KLIKO " & _
      " @UID                = " & Current.User.UID.ToString & _
      ", @YEAR               = @YEAR" & _
      " , @MONTH              = @MONTH" & _
      " , @HEADER             = 0, " & _
      " @RAZDEL             = '1', " & _
                                   " @PR_FILL_SWIFT_9_11 = " & IIf(blnAutoFillSwiftXXX, "1", "0"), gConString)
            adp.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
            adp.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
            adp.SelectCommand.CommandTimeout = gCommandTimeout
            adp.Fill(dsExport)

            ' An empty section 1 is not an error here. The loop below simply writes no rows under
            ' <F402>, and the decision is deferred until section 2 has been read.
            If dsExport.Tables(0).Rows.Count = 0 Then
                Rec_r2 = False
            End If

            For i = 0 To dsExport.Tables(0).Rows.Count - 1
                OutputLine = ""
                pos = dsExport.Tables(0).Rows(i).Item("REGNB").ToString.Trim.IndexOf("/")

                OutputLine = "" & _
                   """" & dsExport.Tables(0).Rows(i).Item("REGNB").ToString.Trim.Substring(pos + 1) & """" & _
                   ","
                OutputLine += """" & Format(dsExport.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy") & """" & _
                    ","
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KOD_VAL").ToString.Trim & """" & _
                    ","
                OutputLine += """" & FormatSumForXML3(Convert.ToDecimal(dsExport.Tables(0).Rows(i).Item("SUM_VAL"))) & """" & _
                    ","
                ' KODOP is the only column in this layout that the single-section export does not
                ' write. It sits between SUM_VAL and VID_USLUG.
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("KODOP")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KODOP").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("VID_USLUG").ToString.Trim & """" & _
                    ","
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("VID_DIRECTION").ToString.Trim & """" & _
                    ","
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KODS").ToString.Trim & """" & _
                    ","
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("BIK")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("BIK").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("SWIFT_1")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("SWIFT_1").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("SWIFT_2")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("SWIFT_2").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("KODS_IN_BANK")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KODS_IN_BANK").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("INNR")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("INNR").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("NAMER").ToString.Trim) & """" & _
                    ","

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("NAMEP")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("NAMEP").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("AGREGATE")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("AGREGATE").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("PRIM_USLUG")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("PRIM_USLUG").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("PRIM_NAMEB")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("PRIM_NAMEB").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                ' As in the single-section export, the closing field has no comma. Here the line
                ' totals 19 fields.
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("PRIM_IN_PART_BANK_USLUG")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("PRIM_IN_PART_BANK_USLUG").ToString.Trim) & """"
                Else
                    OutputLine += """"""
                End If

                SR.WriteLine(OutputLine)
            Next


        Catch ex As Exception
            ' A section 1 failure has no Finally, so the writer is closed and the status is
            ' cleared here before leaving. Section 2 is never attempted, and the file keeps
            ' whatever section 1 lines were already written.
            ExportToKLIKO_After010716 = False
            MsgError("Ошибка при выполнении экспорта информации 1 раздела в программу подготовки отчётности KLIKO." & vbCrLf & ex.ToString, Me.Text)
            SR.Close()
            Me.StatusBarPanel1.Text = ""
            Exit Function
        End Try

        Try
            ' The <F402_R2> marker is written before the query runs, so it appears even when
            ' section 2 turns out to be empty.
            SR.WriteLine("<F402_R2>")
            ' Same procedure and parameters as section 1, except @RAZDEL = '2'. The adapter is
            ' new, but it fills the same DataSet.
            Dim adp_r2 As New SqlClient.SqlDataAdapter( _
                                                        "EXECUTE F402_EXPORT_KLIKO " & _
                                      " @UID                = " & Current.User.UID.ToString & _
                                      ", @YEAR               = @YEAR" & _
                                      " , @MONTH              = @MONTH" & _
                                      " , @HEADER             = 0, " & _
                                      " @RAZDEL             = '2', " & _
                                                                   " @PR_FILL_SWIFT_9_11 = " & IIf(blnAutoFillSwiftXXX, "1", "0"), gConString)
            adp_r2.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
            adp_r2.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
            adp_r2.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill adds rows to the existing table 0. Without Clear, the section 1 rows would be
            ' read again in the loop below and written a second time under <F402_R2>.
            dsExport.Clear()
            adp_r2.Fill(dsExport)

            ' The period counts as empty only when both sections returned no rows. In that case
            ' the file holds the two marker lines, and the Finally block still closes the writer.
            If dsExport.Tables(0).Rows.Count = 0 Then
                If Not Rec_r2 Then
                    ExportToKLIKO_After010716 = False
                    MsgBox("Данные для экспорта за указанный отчётный период отсутствуют.", MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
            End If

            ' Section 2 lines are built with the same quoting, null handling and REGNB trimming as
            ' section 1, but with a different field list.
            For i = 0 To dsExport.Tables(0).Rows.Count - 1
                OutputLine = ""
                pos = dsExport.Tables(0).Rows(i).Item("REGNB").ToString.Trim.IndexOf("/")

                OutputLine = "" & _
                   """" & dsExport.Tables(0).Rows(i).Item("REGNB").ToString.Trim.Substring(pos + 1) & """" & _
                   ","
                OutputLine += """" & Format(dsExport.Tables(0).Rows(i).Item("D_VAL"), "dd.MM.yyyy") & """" & _
                    ","
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KOD_VAL").ToString.Trim & """" & _
                    ","
                OutputLine += """" & FormatSumForXML3(Convert.ToDecimal(dsExport.Tables(0).Rows(i).Item("SUM_VAL"))) & """" & _
                    ","
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("KODOP")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KODOP").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If
                ' F402_KODOP takes the place that VID_USLUG holds in section 1. It has no DBNull
                ' check, so a NULL value is written as an empty quoted field through ToString.
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("F402_KODOP").ToString.Trim & """" & _
                    ","

                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("VID_DIRECTION").ToString.Trim & """" & _
                    ","
                OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KODS").ToString.Trim & """" & _
                    ","
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("BIK")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("BIK").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("SWIFT_1")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("SWIFT_1").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("SWIFT_2")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("SWIFT_2").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("KODS_IN_BANK")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("KODS_IN_BANK").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("INNR")) Then
                    OutputLine += """" & dsExport.Tables(0).Rows(i).Item("INNR").ToString.Trim & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("NAMER").ToString.Trim) & """" & _
                    ","

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("NAMEP")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("NAMEP").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("AGREGATE")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("AGREGATE").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("PRIM_USLUG")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("PRIM_USLUG").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                ' PRIM_GOAL and PRIM_KODS replace the two closing remark fields of section 1,
                ' PRIM_NAMEB and PRIM_IN_PART_BANK_USLUG.
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("PRIM_GOAL")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("PRIM_GOAL").ToString.Trim) & """" & _
                        ","
                Else
                    OutputLine += """""" & _
                        ","
                End If

                ' Last field of a section 2 line, so no comma follows it.
                If Not IsDBNull(dsExport.Tables(0).Rows(i).Item("PRIM_KODS")) Then
                    OutputLine += """" & ChangeQuotes(dsExport.Tables(0).Rows(i).Item("PRIM_KODS").ToString.Trim) & """"
                Else
                    OutputLine += """"""
                End If


                SR.WriteLine(OutputLine)
            Next
        Catch ex As Exception
            ' A section 2 failure still leaves all of section 1 in the file. The function returns
            ' False, and the Finally block closes the writer.
            ExportToKLIKO_After010716 = False
            MsgError("Ошибка при выполнении экспорта информации 2 раздела в программу подготовки отчётности KLIKO." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' This closes the writer on the normal path, after a section 2 error, and after the
            ' both-sections-empty exit.
            SR.Close()
            Me.StatusBarPanel1.Text = ""
        End Try

    End Function

End Class
