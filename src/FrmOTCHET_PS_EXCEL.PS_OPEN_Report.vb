' Runs the PS_RPT_PS_OPEN stored procedure with the form's filter values and writes the returned
' rows into a new Excel workbook, driving Excel through late-bound COM. PS_OPEN first requires
' Check() to pass. It then turns combo boxes and date text boxes into literal SQL arguments, using
' NULL for any blank or "< все >" choice. The result set is fetched with a SqlDataAdapter, copied
' into an object array and pasted onto the first worksheet from row 4, under a bold title in row 1
' and headers in row 3. The thread culture is switched for the Excel work and restored in Finally,
' which runs on every exit path, including the early returns. On success Excel is shown and left
' running; on an exception it is passed to VK.QuitExcel.
Imports System.Data.OleDb
Imports BCCAS
Imports ClosedXml.Excel
Imports System.Web.UI.WebControls

Partial Public Class FrmOTCHET_PS_EXCEL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the report for the current filter. It shows a message and returns without a visible
    ''' workbook when no rows come back, when Excel cannot be started, or when the xls format would
    ''' exceed 65 536 rows.
    ''' </summary>
    Private Sub PS_OPEN()
        Dim DS As New DataSet
        Dim sSQL As String
        ' Both argument strings start empty and are filled only when their combo box has text. A
        ' choice becomes either the literal NULL or a ready-to-embed SQL fragment.
        Dim Resident_Str As String = ""
        Dim Vid_PS_Str As String = ""
        ' Nothing happens unless Check() returns True, so the form's own validation decides
        ' whether the filters are usable.
        If Check() Then
            If Me.cmbResidents.Text.Trim.Length <> 0 Then
                If Me.cmbResidents.Text.Trim = "< все >" Then
                    Resident_Str = "NULL"
                Else
                    ' The combo index is shifted down by one to line up with the DS_Residents
                    ' rows, so the item at index 2 reads RESIDENT_ID from table row 1. The value
                    ' is embedded without quotes.
                    Resident_Str = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
                End If
            End If
            If Me.cmbKodContract.Text.Trim.Length <> 0 Then
                If Me.cmbKodContract.Text.Trim = "< все >" Then
                    Vid_PS_Str = "NULL"
                Else
                    ' Only the first character of the combo text is sent, wrapped in quotes with
                    ' any apostrophe doubled; for example, text starting with K yields 'K'.
                    Vid_PS_Str = "'" & Replace(Me.cmbKodContract.Text.Trim.Substring(0, 1), "'", "''") & "'"
                End If
            End If
            ' The statement is one literal string, so each text value is quoted here with
            ' apostrophes doubled. A blank date box becomes NULL and a filled one goes through
            ' Common.FormatDateForSQL. Ticking ChkAllBanks sends NULL for the bank instead of
            ' Common.gBANK_ID.
            sSQL = "EXECUTE PS_RPT_PS_OPEN @UID                = " & BCCAS.Current.User.UID.ToString &
                   ", @BANK_ID            = " & IIf(Me.ChkAllBanks.Checked, "NULL", Common.gBANK_ID.ToString).ToString &
                   ",  @NSET               = '" & Replace(Common.gUserNSet, "'", "''") & "'" &
                   ",  @RESIDENT_ID        = " & Resident_Str &
                   ",  @VID_KONTR          = " & Vid_PS_Str &
                   ",  @D_PS_BEG           = " & IIf(Me.txtD_PS_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.txtD_PS_C.Text.Trim)).ToString &
                   ",  @D_PS_END           = " & IIf(Me.txtD_PS_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.txtD_PS_PO.Text.Trim)).ToString &
                   ",  @D_PRED_BEG         = " & IIf(Me.txtD_PRED_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.txtD_PRED_C.Text.Trim)).ToString &
                   ",  @D_PRED_END         = " & IIf(Me.txtD_PRED_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.txtD_PRED_PO.Text.Trim)).ToString &
                   ",  @D_KONTR_BEG        = " & IIf(Me.txtDKONTR_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.txtDKONTR_C.Text.Trim)).ToString &
                   ",  @D_KONTR_END        = " & IIf(Me.txtDKONTR_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.txtDKONTR_PO.Text.Trim)).ToString &
                   ",  @D_END_BEG          = " & IIf(Me.txtDEND_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.txtDEND_C.Text.Trim)).ToString &
                   ",  @D_END_END          = " & IIf(Me.txtDEND_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.txtDEND_PO.Text.Trim)).ToString &
                   ",  @D_PS_MOD_BEG       = " & IIf(Me.TxtDPereof_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.TxtDPereof_C.Text.Trim)).ToString &
                   ",  @D_PS_MOD_END       = " & IIf(Me.TxtDPereof_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.TxtDPereof_PO.Text.Trim)).ToString &
                   ",  @D_PRED_PEREOF_BEG  = " & IIf(Me.TxtD_DPRED_PEREOF_C.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.TxtD_DPRED_PEREOF_C.Text.Trim)).ToString &
                   ",  @D_PRED_PEREOF_END  = " & IIf(Me.TxtD_PRED_PEREOF_PO.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.TxtD_PRED_PEREOF_PO.Text.Trim)).ToString &
                   ",  @KVALK              = " & IIf(Me.cmbKVALK.Text.Trim.Length = 0, "NULL", "'" & Replace(Me.cmbKVALK.Text.Trim, "'", "''") & "'").ToString &
                   ",  @D_CALC             = " & IIf(Me.txtD_CALC.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.txtD_CALC.Text.Trim)).ToString
            ' The caller's culture is saved before the Try so that the Finally block can restore
            ' it, whatever path leaves the method.
            Dim cu As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
            Dim appExcel As Object = Nothing
            Try
                ' Reset and Clear empty the DataSet before filling, and they are called again
                ' before each early return.
                DS.Reset()
                DS.Clear()
                Dim da As New SqlClient.SqlDataAdapter(sSQL, Common.gConString)
                da.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
                ' Fill runs the statement against Common.gConString with the timeout from
                ' Common.gCommandTimeout. Only the first result table is used afterwards.
                da.Fill(DS)
                If DS.Tables(0).Rows.Count <= 0 Then
                    DS.Reset()
                    DS.Clear()
                    BCCAS.Message.Information("Информация не найдена по указанным условиям отбора информации." & vbCrLf & "Измените условия отбора информации. ", Me.Text)
                    ' Exit Sub inside the Try still runs the Finally block, so the culture restore
                    ' and the connection close happen on this path too.
                    Exit Sub
                End If
                appExcel = Nothing
                Try
                    ' Excel is created by ProgID through late binding. Any failure is reported as
                    ' Excel not being installed, and the method returns before touching a
                    ' workbook.
                    appExcel = CreateObject("Excel.Application")
                Catch ex As Exception
                    appExcel = Nothing
                    Beep()
                    MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, Me.Text)
                    Exit Sub
                End Try
                Dim x As Integer = DS.Tables(0).Rows.Count
                Try
                    ' A version of 12.0 or higher sets VK.ExcelExt to xlsx, and a Version string
                    ' that fails to parse sets xls. A lower version leaves whatever value
                    ' VK.ExcelExt already held.
                    If StrToDouble(appExcel.Version.Trim) >= 12.0 Then
                        VK.ExcelExt = "xlsx"
                    End If
                Catch exp As Exception
                    VK.ExcelExt = "xls"
                End Try
                ' With the xls format, a result larger than 65 536 rows is refused: Excel is quit
                ' and the user is asked to narrow the filter.
                If VK.ExcelExt = "xls" AndAlso x > 65536 Then
                    DS.Reset()
                    DS.Clear()
                    BCCAS.Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbCrLf & "MS Excel имеет ограничение - не более 65 536 строк." & vbCrLf & "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Me.Text)
                    appExcel.Quit()
                    Exit Sub
                End If
                cu = Threading.Thread.CurrentThread.CurrentCulture
                Dim dateInfo As System.Globalization.DateTimeFormatInfo = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat
                Dim numberInfo As System.Globalization.NumberFormatInfo = System.Threading.Thread.CurrentThread.CurrentCulture.NumberFormat
                ' The thread switches to en-US for the Excel calls but copies in the user's own
                ' date and number formats, so values keep their local formatting. The culture
                ' saved in cu is put back in Finally.
                Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
                Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat = dateInfo
                Threading.Thread.CurrentThread.CurrentCulture.NumberFormat = numberInfo
                Dim chartSheet As Object
                ' A new workbook is added, and its first worksheet receives all of the output.
                chartSheet = appExcel.Workbooks.Add.Worksheets(1)
                ' The array is filled row by row and later pasted in one assignment instead of a
                ' COM call per cell. Column 0 holds a 1-based running number.
                Dim aVars(DS.Tables(0).Rows.Count, 7) As Object
                For ii As Integer = 0 To DS.Tables(0).Rows.Count - 1
                    aVars(ii, 0) = ii + 1
                    aVars(ii, 1) = DS.Tables(0).Rows(ii)("N_PS").ToString.Trim
                    aVars(ii, 2) = DS.Tables(0).Rows(ii)("NAMER").ToString.Trim
                    ' Null account numbers and null day counts become empty strings so the cell
                    ' stays blank. The two dates in array columns 4 and 5 are copied as raw values
                    ' without trimming.
                    If IsDBNull(DS.Tables(0).Rows(ii)("N_SCHET")) Then
                        aVars(ii, 3) = ""
                    Else
                        aVars(ii, 3) = DS.Tables(0).Rows(ii)("N_SCHET").ToString.Trim
                    End If
                    aVars(ii, 4) = DS.Tables(0).Rows(ii)("D_PS")
                    aVars(ii, 5) = DS.Tables(0).Rows(ii)("D_END")
                    If IsDBNull(DS.Tables(0).Rows(ii)("DAYS_COUNT")) Then
                        aVars(ii, 6) = ""
                    Else
                        aVars(ii, 6) = DS.Tables(0).Rows(ii)("DAYS_COUNT").ToString.Trim
                    End If
                Next
                ' Data rows start at worksheet row 4, leaving row 1 for the title and row 3 for
                ' the headers. With 10 result rows, each column range below spans rows 4 to 14.
                Dim ns As Integer = 4
                ' Columns A to G get alignment, number format and width before the values arrive.
                ' B, C, D and G are set to text so that Excel keeps those values exactly as
                ' written instead of converting them.
                With chartSheet.Range("A" & ns.ToString, "A" & (DS.Tables(0).Rows.Count + ns).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "0" ' integer
                    .ColumnWidth = 5
                End With
                With chartSheet.Range("B" & ns.ToString, "B" & (DS.Tables(0).Rows.Count + ns).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@" ' text
                    .ColumnWidth = 25
                End With
                With chartSheet.Range("C" & ns.ToString, "C" & (DS.Tables(0).Rows.Count + ns).ToString)
                    .HorizontalAlignment = -4131
                    .VerticalAlignment = -4160
                    .NumberFormat = "@" ' text
                    .WrapText = True
                    .ColumnWidth = 25
                End With
                With chartSheet.Range("D" & ns.ToString, "D" & (DS.Tables(0).Rows.Count + ns).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@" ' text
                    .ColumnWidth = 22
                End With
                ' Columns E and F receive the two date values, and no number format is set on them
                ' here.
                With chartSheet.Range("E" & ns.ToString, "E" & (DS.Tables(0).Rows.Count + ns).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .ColumnWidth = 12
                End With
                With chartSheet.Range("F" & ns.ToString, "F" & (DS.Tables(0).Rows.Count + ns).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .ColumnWidth = 12
                End With
                With chartSheet.Range("G" & ns.ToString, "G" & (DS.Tables(0).Rows.Count + ns).ToString)
                    .HorizontalAlignment = -4108
                    .VerticalAlignment = -4160
                    .NumberFormat = "@" ' text
                    .ColumnWidth = 25
                End With
                ' Resize takes exactly Count rows by 7 columns from A4, so with 10 rows the values
                ' land in A4:G13.
                chartSheet.Range("A" & ns.ToString).Resize(DS.Tables(0).Rows.Count, 7).Value = aVars

                ' The title in B1 includes the report date exactly as typed in txtD_CALC.
                With chartSheet.Rows(1).Cells(2)
                    .Value = "Cписок состоящих на учёте УК по состоянию на " & txtD_CALC.Text.Trim
                    .NumberFormat = "@"
                    .Font.Bold = True
                End With
                ' The header cells in row 3 repeat the column widths set above and wrap their
                ' captions. Multi-line captions use vbLf breaks inside a single cell.
                With chartSheet.Rows(3).Cells(1)
                    .Value = "№ п/п"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 5
                End With
                With chartSheet.Rows(3).Cells(2)
                    .Value = "№ УК"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .ColumnWidth = 25
                End With
                With chartSheet.Rows(3).Cells(3)
                    .Value = "Наименование" & vbLf & "клиента"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With
                With chartSheet.Rows(3).Cells(4)
                    .Value = "Расчетный счет" & vbLf & "клиента"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 22
                End With
                With chartSheet.Rows(3).Cells(5)
                    .Value = "Дата" & vbLf & "принятия" & vbLf & "УК"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With
                With chartSheet.Rows(3).Cells(6)
                    .Value = "Дата" & vbLf & "завершения" & vbLf & "исполнения обязательств по УК"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 12
                End With
                With chartSheet.Rows(3).Cells(7)
                    .Value = "УК с истекшей датой" & vbLf & "(кол-во дней от даты" & vbLf & "завершения исполнения обязательств" & vbLf & "до отчётной даты)*"
                    .NumberFormat = "@"
                    .HorizontalAlignment = 3
                    .Font.Bold = True
                    .WrapText = True
                    .ColumnWidth = 25
                End With
                ' All six border blocks cover row 3 through the last data row, so with 10 rows the
                ' grid is A3:G13 and includes the header. The index passed to Borders selects
                ' which edge or inner line each block draws.
                With chartSheet.Range("A" & (ns - 1).ToString, "G" & (DS.Tables(0).Rows.Count + ns - 1).ToString).Borders(7)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With chartSheet.Range("A" & (ns - 1).ToString, "G" & (DS.Tables(0).Rows.Count + ns - 1).ToString).Borders(8)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With chartSheet.Range("A" & (ns - 1).ToString, "G" & (DS.Tables(0).Rows.Count + ns - 1).ToString).Borders(9)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With chartSheet.Range("A" & (ns - 1).ToString, "G" & (DS.Tables(0).Rows.Count + ns - 1).ToString).Borders(10)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With chartSheet.Range("A" & (ns - 1).ToString, "G" & (DS.Tables(0).Rows.Count + ns - 1).ToString).Borders(11)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                With chartSheet.Range("A" & (ns - 1).ToString, "G" & (DS.Tables(0).Rows.Count + ns - 1).ToString).Borders(12)
                    .LineStyle = 1
                    .ColorIndex = -4105
                    .TintAndShade = 0
                    .Weight = 2
                End With
                ' The footnote goes two rows below the last data row, so with 10 rows it lands in
                ' A15 and row 14 stays empty.
                With chartSheet.Rows((DS.Tables(0).Rows.Count + ns + 1)).Cells(1)
                    .Value = "*Заполняется в случае, если дата завершения исполнения обязательств меньше отчетной даты"
                    .NumberFormat = "@"
                End With
                ' Excel is made visible only after everything is written, and the application is
                ' left open for the user rather than quit.
                appExcel.Visible = True
            Catch exp As Exception
                ' Any failure from the query or from the Excel calls ends here. The exception text
                ' is shown, and if Excel was started it is handed to VK.QuitExcel.
                Common.MsgError("Ошибка при выполнении хранимой процедуры PS_RPT_PS_OPEN." & vbCrLf & exp.ToString, Me.Text)
                If appExcel IsNot Nothing Then VK.QuitExcel(appExcel)
            Finally
                ' Restoring cu here covers the normal end, every Exit Sub inside the Try, and the
                ' error path.
                Threading.Thread.CurrentThread.CurrentCulture = cu
                Common.gConString.Close()
            End Try
        End If
    End Sub
End Class
