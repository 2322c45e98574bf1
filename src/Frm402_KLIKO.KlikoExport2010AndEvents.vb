' Writes the selected reporting period's data to a text file for the KLIKO reporting program, and
' handles the form's grid, folder picker and keyboard events. ExportToKLIKO_After010110 deletes
' any file at the path in tbPath and writes a "<F402>" header. It then runs the F402_EXPORT_KLIKO
' procedure for sYear/sMonth and writes one quoted, comma-separated line per returned row. The
' folder picker fills tbPath with a file name built from gBankRegNumber, so the export reads what
' that handler wrote. The grid handlers share lngBANKSCount and the MARK column, which the
' current-bank button sets for rows whose REGNB equals gBankRegNumber.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ClosedXML.Excel

Partial Public Class Frm402_KLIKO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so its Disposed event can be handled; BtnFind disposes it right after
    ''' showing it, and the Disposed handler turns the chosen folder into the export file path.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog


    '******************************************
    '*****       Экспорт в KLIKO          *****
    '******************************************
    Private Function ExportToKLIKO_After010110() As Boolean

        ' Returns True on success and False when the file cannot be opened, no rows come back, or
        ' the query or row formatting throws; each failure also shows a message.
        Dim SQLAdapter As SqlDataAdapter
        Dim w_recordset As DataSet
        Dim sSQL As String

        Dim FSO As System.IO.StreamWriter       'сохраняет построчно в файл  

        Dim w_line As String
        Dim w_rec_count As Integer
        Dim w_test_pos As Integer

        w_recordset = New DataSet() 'Dataset –> Выборка данных
        w_line = ""
        ' The result starts as True, and every failure branch below sets False before leaving.
        ExportToKLIKO_After010110 = True

        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."

        'Удаление выходного файла
        Try

            ' Any earlier export file is removed first; errors such as the file not existing are
            ' swallowed so they do not stop the export.
            Kill(tbPath.Text.Trim)

        Catch ex As Exception
        End Try

        'Открытие файла для вывода
        Try

            ' The file is created fresh (append is False) with code page 866, so the Cyrillic text
            ' in the output is encoded in that page rather than UTF-8.
            FSO = New System.IO.StreamWriter(tbPath.Text.Trim, False, System.Text.Encoding.GetEncoding(866))

        Catch ex As Exception

            ExportToKLIKO_After010110 = False
            StatusBarPanel1.Text = ""

            MsgError("Файл с экспортом данных не сформирован." & _
            ControlChars.NewLine & "Ошибка открытия файла " & tbPath.Text.Trim & _
            ControlChars.NewLine & "Возможно файл открыт или используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & _
            ControlChars.NewLine & ex.ToString, Me.Text)
            ' Leaves before the main Try, so the Finally that closes FSO never runs on an unopened
            ' writer.
            Exit Function
        End Try

        Try

            ' The header is written before the query runs, so it stays in the file even when no
            ' rows are found or the query fails.
            FSO.WriteLine("<F402>")

            'Выборка данных
            sSQL = "EXECUTE F402_EXPORT_KLIKO  @UID                = " & BCCAS.Current.User.UID.ToString _
                 & ", @YEAR               = @YEAR" _
                 & " , @MONTH              = @MONTH" _
                 & " , @HEADER             = 0" _
                 & ",  @PR_FILL_SWIFT_9_11 = " & IIf(blnAutoFillSwiftXXX, "1", "0")


            ' Year and month are bound as parameters from trimmed strings, while the user's UID
            ' and the 0/1 SWIFT auto-fill flag are spliced into the command text.
            SQLAdapter = New SqlDataAdapter(sSQL, gConString)
            SQLAdapter.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
            SQLAdapter.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
            ' Uses the application-wide timeout so long-running periods are not cut off at the
            ' default.
            SQLAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            SQLAdapter.Fill(w_recordset)

            ' With no rows the function returns False, but the Finally below still closes the
            ' file, leaving only the "<F402>" header in it.
            If w_recordset.Tables(0).Rows.Count = 0 Then
                ExportToKLIKO_After010110 = False
                MsgBox("Данные для экспорта за указанный отчётный период отсутствуют.", _
                        MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If

            '******************************************************************************************************
            'Формирование файла по шаблону:
            For w_rec_count = 0 To (w_recordset.Tables(0).Rows.Count - 1)
                ' Each row becomes one line of 17 double-quoted fields in fixed order, separated
                ' by commas, with no comma after the last field.
                w_line = ""
                'REGNB
                w_test_pos = w_recordset.Tables(0).Rows(w_rec_count).Item("REGNB").ToString.Trim.IndexOf("/")
                ' Only the part of REGNB after the first "/" is kept; for "1234/5" IndexOf gives 4
                ' and Substring(5) yields "5", and with no slash IndexOf gives -1 so Substring(0)
                ' keeps the whole value.
                w_line = """" & w_recordset.Tables(0).Rows(w_rec_count).Item("REGNB").ToString.Trim.Substring(w_test_pos + 1) & ""","
                'D_VAL
                w_line = w_line & """" & Format(w_recordset.Tables(0).Rows(w_rec_count).Item("D_VAL"), "dd.MM.yyyy") & ""","
                'KOD_VAL
                w_line = w_line & """" & w_recordset.Tables(0).Rows(w_rec_count).Item("KOD_VAL").ToString.Trim & ""","
                'SUM_VAL
                w_line = w_line & """" & FormatSumForXML3(CDec(w_recordset.Tables(0).Rows(w_rec_count).Item("SUM_VAL"))) & ""","
                'VID_USLUG
                w_line = w_line & """" & w_recordset.Tables(0).Rows(w_rec_count).Item("VID_USLUG").ToString.Trim & ""","
                'VID_DIRECTION 
                w_line = w_line & """" & w_recordset.Tables(0).Rows(w_rec_count).Item("VID_DIRECTION").ToString.Trim & ""","
                'KODS
                w_line = w_line & """" & w_recordset.Tables(0).Rows(w_rec_count).Item("KODS").ToString.Trim & ""","
                'BIK 
                If Not IsDBNull(w_recordset.Tables(0).Rows(w_rec_count).Item("BIK")) Then
                    ' Nullable columns are written as an empty quoted field when DBNull, so the
                    ' field count per line never changes; REGNB through KODS are written without a
                    ' null check.
                    w_line = w_line & """" & w_recordset.Tables(0).Rows(w_rec_count).Item("BIK").ToString.Trim & ""","
                Else
                    w_line = w_line & """"","
                End If
                'SWIFT_1
                If Not IsDBNull(w_recordset.Tables(0).Rows(w_rec_count).Item("SWIFT_1")) Then
                    w_line = w_line & """" & w_recordset.Tables(0).Rows(w_rec_count).Item("SWIFT_1").ToString.Trim & ""","
                Else
                    w_line = w_line & """"","
                End If
                'SWIFT_2
                If Not IsDBNull(w_recordset.Tables(0).Rows(w_rec_count).Item("SWIFT_2")) Then
                    w_line = w_line & """" & w_recordset.Tables(0).Rows(w_rec_count).Item("SWIFT_2").ToString.Trim & ""","
                Else
                    w_line = w_line & """"","
                End If
                'KODS_IN_BANK
                If Not IsDBNull(w_recordset.Tables(0).Rows(w_rec_count).Item("KODS_IN_BANK")) Then
                    w_line = w_line & """" & w_recordset.Tables(0).Rows(w_rec_count).Item("KODS_IN_BANK").ToString.Trim & ""","
                Else
                    w_line = w_line & """"","
                End If
                'INNR
                If Not IsDBNull(w_recordset.Tables(0).Rows(w_rec_count).Item("INNR")) Then
                    w_line = w_line & """" & w_recordset.Tables(0).Rows(w_rec_count).Item("INNR").ToString.Trim & ""","
                Else
                    w_line = w_line & """"","
                End If
                'NAMER
                w_line = w_line & """" & ChangeQuotes(w_recordset.Tables(0).Rows(w_rec_count).Item("NAMER").ToString.Trim) & ""","
                'NAMEP
                If Not IsDBNull(w_recordset.Tables(0).Rows(w_rec_count).Item("NAMEP")) Then
                    ' Name and note columns pass through ChangeQuotes before being wrapped in
                    ' quotes, unlike the code columns.
                    w_line = w_line & """" & ChangeQuotes(w_recordset.Tables(0).Rows(w_rec_count).Item("NAMEP").ToString.Trim) & ""","
                Else
                    w_line = w_line & """"","
                End If
                'AGREGATE 
                If Not IsDBNull(w_recordset.Tables(0).Rows(w_rec_count).Item("AGREGATE")) Then
                    w_line = w_line & """" & ChangeQuotes(w_recordset.Tables(0).Rows(w_rec_count).Item("AGREGATE").ToString.Trim) & ""","
                Else
                    w_line = w_line & """"","
                End If
                'PRIM_USLUG 
                If Not IsDBNull(w_recordset.Tables(0).Rows(w_rec_count).Item("PRIM_USLUG")) Then
                    w_line = w_line & """" & ChangeQuotes(w_recordset.Tables(0).Rows(w_rec_count).Item("PRIM_USLUG").ToString.Trim) & ""","
                Else
                    w_line = w_line & """"","
                End If
                'PRIM_NAMEB 
                If Not IsDBNull(w_recordset.Tables(0).Rows(w_rec_count).Item("PRIM_NAMEB")) Then
                    ' PRIM_NAMEB closes the line, so it gets a closing quote but no trailing
                    ' comma.
                    w_line = w_line & """" & ChangeQuotes(w_recordset.Tables(0).Rows(w_rec_count).Item("PRIM_NAMEB").ToString.Trim) & """"
                Else
                    w_line = w_line & """"""
                End If

                FSO.WriteLine(w_line)
            Next w_rec_count

        Catch ex As Exception

            ' Lines written before the exception stay in the file; the result is False and the
            ' full exception text is shown.
            ExportToKLIKO_After010110 = False
            MsgError("Ошибка при выполнении экспорта информации в программу подготовки отчётности KLIKO." & _
            ControlChars.NewLine & ex.ToString, Me.Text)
            Exit Function

        Finally

            ' This Finally runs on every exit from the Try, including the Exit Function in the
            ' no-rows and error branches, so the writer is closed and the status text cleared.
            FSO.Close()
            StatusBarPanel1.Text = ""

        End Try

    End Function

    '***********************************************************
    ' Взаимодействие с пользователем
    '***********************************************************

    Private Sub grdBANKS_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdBANKS.CurrentCellChanged
        ' Re-selects the current row so the whole row stays highlighted as the cell moves; the
        ' count guard skips this while the grid has no banks.
        If lngBANKSCount > 0 Then
            grdBANKS.Select(grdBANKS.CurrentRowIndex)
        End If
    End Sub

    Private Sub grdBANKS_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles grdBANKS.Paint
        ' Repainting can drop the row selection, so it is restored whenever a current row exists.
        If grdBANKS.CurrentRowIndex >= 0 Then
            grdBANKS.Select(grdBANKS.CurrentRowIndex)
        End If
    End Sub


    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click

        ' The path is not handled here but in the Disposed handler, which this Dispose call
        ' triggers.
        FolderBrowserDialog1.ShowDialog()
        FolderBrowserDialog1.Dispose()

    End Sub

    Private Sub FolderBrowserDialog1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog1.Disposed

        ' An empty SelectedPath, as after a cancelled first use, leaves tbPath unchanged.
        If FolderBrowserDialog1.SelectedPath.Trim.Length > 0 Then
            tbPath.Text = FolderBrowserDialog1.SelectedPath
            If Len(tbPath.Text.Trim) > 0 Then
                ' A trailing backslash, as for a drive root like "C:\", avoids doubling the
                ' separator. The file name is characters 1–4 and 6–9 of gBankRegNumber plus
                ' ".SAV", so "1234-5678" gives "12345678.SAV".
                If tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) = "\" Then
                    tbPath.Text = tbPath.Text.Trim & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & ".SAV"
                Else
                    tbPath.Text = tbPath.Text.Trim & "\" & Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4) & ".SAV"
                End If
            End If
            ' Clearing the path means a later disposal without a new choice does not rebuild
            ' tbPath.
            FolderBrowserDialog1.SelectedPath = ""
        End If

    End Sub


    Private Sub Frm402_KLIKO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter pressed anywhere on the form is swallowed so it does not trigger default form
        ' behaviour.
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves focus forward through tab stops, nested controls included, wrapping at
            ' the end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbFullPath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPath.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the path box jumps straight to the month combo instead of the next tab
            ' stop.
            cmbMonth.Focus()
        End If
    End Sub

    Private Sub grdBANKS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdBANKS.Click
        Dim cprCell As Point
        Dim cprHit As DataGrid.HitTestInfo
        Dim I As Integer
        ' Column 1 is the one toggled, whichever column of the row was actually clicked.
        I = 1

        'Перемен. значение типа Point
        cprCell = grdBANKS.PointToClient(MousePosition)
        'значение DataGrid.HitTestInfo
        cprHit = grdBANKS.HitTest(cprCell)
        'Если пользователь щелкает мышью ячейку таблицы
        ' то инвертируется значение в ячейке
        If cprHit.Row >= 0 Then
            ' The cell value is read with CBool, so it must hold something convertible to Boolean.
            grdBANKS.Item(cprHit.Row, I) = Not CBool(grdBANKS.Item(cprHit.Row, I))
        End If

    End Sub

    Private Sub btnCurBank_Click(ByVal sender As Object, _
                       ByVal e As System.EventArgs) Handles btnCurBank.Click
        Dim I As Integer
        ' Stays -1 when no row matches, and then the current row is left where it was.
        Dim iCurRegNom As Integer = -1

        For I = 0 To lngBANKSCount - 1
            ' Rows whose REGNB equals gBankRegNumber get MARK set to True, and all others are
            ' cleared and unselected. If several rows match, all are marked and the last becomes
            ' the current row.
            If grdBANKS.Item(I, GetColNumberByName(ts, tsColumnsCount, "REGNB")) = gBankRegNumber Then
                grdBANKS.Item(I, GetColNumberByName(ts, tsColumnsCount, "MARK")) = True
                iCurRegNom = I
            Else
                grdBANKS.Item(I, GetColNumberByName(ts, tsColumnsCount, "MARK")) = False
                grdBANKS.UnSelect(I)
            End If
        Next I
        If iCurRegNom >= 0 Then
            grdBANKS.CurrentRowIndex = iCurRegNom
        End If
    End Sub

End Class
