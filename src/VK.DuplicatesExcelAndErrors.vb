' Exports a table of duplicate numbers with client names to a new Excel workbook, and reads single
' values from the database through stored procedures. The export drives Excel by late binding,
' picks the workbook format from the Excel version, and enforces the old-format row limit before
' building the sheet. The three query functions build their own command, close the connection in
' Finally, and return an empty string when a call fails, so callers need not catch exceptions. The
' two functions that show a message box on failure use the shared gConString connection, which
' each closes when it finishes.
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.SecurityExt

Imports System.Data.SqlClient

Partial Module VK

    ''' <summary>
    ''' DT must have columns N_PS and NAMER. The workbook is left open and visible for the user and
    ''' is never saved here.
    ''' </summary>
    Public Sub PS_DOUBLE_TO_EXCEL(DT As DataTable)

        Dim iindex As Integer
        Dim ExcelApp As Object
        Dim i As Integer

        Try
            ' Late binding lets the code run without an Excel reference; a machine without Excel
            ' lands in Catch.
            ExcelApp = CreateObject("Excel.Application")
        Catch ex As Exception
            ExcelApp = Nothing
            BCCAS.Message.Information("На Вашем компьютере не установлен Microsoft Excel.")
            Exit Sub
        End Try

        i = DT.Rows.Count

        Try
            ' Version 12 or later gives "xlsx". An older version that parses without error leaves
            ' ExcelExt as it was. Only a failed read or parse forces "xls".
            If StrToDouble(CStr(ExcelApp.Version).Trim) >= 12 Then
                VK.ExcelExt = "xlsx"
            End If
        Catch ex As Exception
            VK.ExcelExt = "xls"
        End Try

        If VK.ExcelExt = "xls" Then
            ' The "xls" format holds at most 65536 rows, so Excel is closed before any workbook is
            ' created.
            If i > 65536 Then
                ExcelApp.Quit()
                BCCAS.Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbNewLine & "MS Excel имеет ограничение - не более 65 536 строк.", "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.")
                Exit Sub
            End If
        End If

        Dim thrd As Threading.Thread
        Dim DateFormat As System.Globalization.DateTimeFormatInfo
        Dim NumberFormat As System.Globalization.NumberFormatInfo

        thrd = System.Threading.Thread.CurrentThread
        DateFormat = thrd.CurrentCulture.DateTimeFormat
        NumberFormat = thrd.CurrentCulture.NumberFormat
        Dim OldCulture As System.Globalization.CultureInfo = thrd.CurrentCulture
        ' Excel COM calls made under some non-English thread cultures can fail, so the culture is
        ' switched to en-US while the user's own date and number formats are copied back in. The
        ' thread gets its own culture back at the end.
        thrd.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        thrd.CurrentCulture.DateTimeFormat = DateFormat
        thrd.CurrentCulture.NumberFormat = NumberFormat

        Dim ExcelWbk As Object
        Dim ExcelWSh As Object
        Dim BlankArray As Object(,)


        ExcelWbk = ExcelApp.Workbooks.Add()
        ExcelWSh = ExcelWbk.Worksheets(1)
        ' ReDim takes upper bounds, so the array is (Rows+1) by 4. The paste at the Resize call
        ' uses only the first Rows rows and 3 columns.
        ReDim BlankArray(DT.Rows.Count, 3)

        For i = 0 To DT.Rows.Count - 1
            ' Column A holds a 1-based running number, not any value from DT.
            BlankArray(i, 0) = i + 1
            BlankArray(i, 1) = (DT.Rows(i)("N_PS").ToString.Trim)
            BlankArray(i, 2) = (DT.Rows(i)("NAMER").ToString.Trim)
        Next

        '-----------------------------------------
        iindex = 4

        ' -4108 is xlCenter and -4160 is xlTop. These ranges run one row past the data, e.g. 2
        ' rows give A4:A6 while data fills A4:A5.
        With ExcelWSh.Range("A" & iindex.ToString, "A" & (DT.Rows.Count + iindex).ToString)
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4160
            .NumberFormat = "0"
            .ColumnWidth = 5
        End With

        With ExcelWSh.Range("B" & iindex.ToString, "B" & (DT.Rows.Count + iindex).ToString)
            .HorizontalAlignment = -4108
            .VerticalAlignment = -4160
            ' The text format "@" keeps numbers as typed, so leading zeros are not lost.
            .NumberFormat = "@"
            .ColumnWidth = 25
        End With

        With ExcelWSh.Range("C" & iindex.ToString, "C" & (DT.Rows.Count + iindex).ToString)
            ' -4131 is xlLeft, so long names wrap from the left in the wide column.
            .HorizontalAlignment = -4131
            .VerticalAlignment = -4160
            .NumberFormat = "@"
            .WrapText = True
            .ColumnWidth = 125
        End With

        ' Writing the whole array in one assignment is a single COM call, not one call per cell.
        ExcelWSh.Range("A" & iindex.ToString).Resize(DT.Rows.Count, 3).Value = BlankArray


        With ExcelWSh.Rows(1).Cells(2)
            ' gBaseDate is shown as dd.MM.yyyy in cell B1.
            .Value = "Cписок действующих УК с одинаковыми номерами по состоянию на " & Format(gBaseDate, "dd.MM.yyyy")
            .NumberFormat = "@"
            .Font.Bold = True
        End With

        With ExcelWSh.Rows(3).Cells(1)
            .Value = "№"
            .NumberFormat = "@"
            .HorizontalAlignment = 3 'Centred
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 5
        End With

        With ExcelWSh.Rows(3).Cells(2)
            .Value = "Номер УК"
            .NumberFormat = "@"
            .HorizontalAlignment = 3 'Centred
            .Font.Bold = True
            .ColumnWidth = 25
        End With

        With ExcelWSh.Rows(3).Cells(3)
            .Value = "Наименование клиента"
            .NumberFormat = "@"
            .HorizontalAlignment = 3 'Centred
            .Font.Bold = True
            .WrapText = True
            .ColumnWidth = 125
        End With

        '-------------------------------------------
        With ExcelWSh.Range("A" & (iindex - 1).ToString, "C" & (DT.Rows.Count + iindex - 1).ToString).Borders(7)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With

        With ExcelWSh.Range("A" & (iindex - 1).ToString, "C" & (DT.Rows.Count + iindex - 1).ToString).Borders(8)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With

        With ExcelWSh.Range("A" & (iindex - 1).ToString, "C" & (DT.Rows.Count + iindex - 1).ToString).Borders(9)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With

        With ExcelWSh.Range("A" & (iindex - 1).ToString, "C" & (DT.Rows.Count + iindex - 1).ToString).Borders(10)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With

        With ExcelWSh.Range("A" & (iindex - 1).ToString, "C" & (DT.Rows.Count + iindex - 1).ToString).Borders(11)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With

        With ExcelWSh.Range("A" & (iindex - 1).ToString, "C" & (DT.Rows.Count + iindex - 1).ToString).Borders(12)
            .LineStyle = 1
            .ColorIndex = -4105
            .Weight = 2
        End With

        '---------------------------
        ExcelApp.Visible = True
        thrd.CurrentCulture = OldCulture

    End Sub

    ''' <summary>
    ''' The result is "-1" when the procedure returns 5. Otherwise it is the first cell of the first
    ''' row formatted as dd.MM.yyyy HH:mm, or "" when there are no rows or any error occurs.
    ''' </summary>
    Public Function isErrorsInBD() As String
        Dim tmp As String = ""

        ' The connection string comes from the current session's settings. With Windows
        ' authentication, integrated security is used instead of the login and password.
        Dim cb = New SqlClient.SqlConnectionStringBuilder
        cb.UserID = Current.Sql.Parameters.Login
        cb.Password = Current.Sql.Parameters.Password
        cb.DataSource = Current.Sql.Parameters.Server
        cb.InitialCatalog = Current.Sql.Parameters.DataBase
        If Current.Sql.AuthMode = Security.AuthenticationMode.Windows Then cb.IntegratedSecurity = True

        Dim sqlCmd As New SqlClient.SqlCommand("dbo.VK_INFORMER_SELECT_D_DETECTION", New SqlClient.SqlConnection(cb.ConnectionString))
        sqlCmd.CommandType = CommandType.StoredProcedure
        sqlCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@UID", Current.User.UID)
        ' The procedure's RETURN value lands in @RC and can be read once Fill has finished.
        sqlCmd.Parameters.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.ReturnValue

        Try
            sqlCmd.Connection.Open()

            Dim sqlDS As New DataSet
            Dim sqlDA As New SqlClient.SqlDataAdapter(sqlCmd)

            sqlDA.Fill(sqlDS)

            If sqlCmd.Parameters("@RC").Value = 5 Then
                tmp = "-1"
                ' Returning here still runs Finally, so the connection is closed.
                Return tmp
            End If

            If sqlDS.Tables(0).Rows.Count > 0 Then
                tmp = Format(sqlDS.Tables(0).Rows(0)(0), "dd.MM.yyyy HH:mm")
            End If

        Catch ex As Exception

        Finally
            sqlCmd.Connection.Close()

        End Try

        Return tmp
    End Function

    ''' <summary>
    ''' The function has no declared return type, so it returns Object. It returns the REKV column
    ''' of the first row, or "" when there is no row, the value is DBNull, or the query fails.
    ''' </summary>
    Public Function Read_RESIDENTS_REKV_by_ID(RESIDENT_ID As Integer, REKV As String)
        Dim DS As New DataSet
        Dim vRes

        vRes = ""

        Try
            ' Fill opens and closes the shared gConString itself when it is closed.
            Dim DA As New SqlDataAdapter("EXECUTE RESIDENTS_SELECT_BY_ID @BANK_ID = @BANK_ID, @RESIDENT_ID = @RESIDENT_ID, @NSET = @NSET", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            ' Concatenating with "" turns a Nothing gUserNSet into an empty string.
            DA.SelectCommand.Parameters.AddWithValue("@NSET", "" & gUserNSet)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                ' REKV must name a column in the result. An unknown name throws and is reported
                ' through the Catch below.
                If Not System.Convert.IsDBNull(DS.Tables(0).Rows(0)(REKV)) Then
                    vRes = DS.Tables(0).Rows(0)(REKV)
                End If
            End If

        Catch ex As Exception
            vRes = ""
            MsgError("Ошибка чтения информации из таблицы RESIDENTS." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

        Return vRes
    End Function

    Public Function GetES_ERROR_NAME(KOD As String) As String
        Dim Result As String = ""
        Dim vSqlCmd As New SqlCommand

        Try
            gConString.Open()

            vSqlCmd.CommandType = CommandType.StoredProcedure
            vSqlCmd.CommandText = "GTD_ES_ERROR_SELECT_NAME"
            vSqlCmd.Connection = gConString
            vSqlCmd.CommandTimeout = gCommandTimeout
            ' The output parameter holds up to 500 characters. Its value is DBNull when the
            ' procedure finds no name for the code.
            vSqlCmd.Parameters.Add(New SqlParameter("@NAME", SqlDbType.VarChar, 500, ParameterDirection.Output, False, Convert.ToByte(10), Convert.ToByte(0), "", DataRowVersion.Current, Nothing))
            vSqlCmd.Parameters.AddWithValue("@KOD", KOD)
            vSqlCmd.ExecuteNonQuery()

            If System.Convert.IsDBNull(vSqlCmd.Parameters("@NAME").Value) Then
                Result = "Код ошибки отсутствует в справочнике"
            Else
                Result = vSqlCmd.Parameters("@NAME").Value.ToString
            End If
        Catch ex As Exception
            MsgError("Ошибка при выполнении хранимой процедуры GTD_ES_ERROR_SELECT_NAME" & vbNewLine & "Текст ошибки:" & vbNewLine & ex.ToString, "")
        Finally
            ' Closing in Finally lets the next caller of gConString open it again.
            gConString.Close()
        End Try

        GetES_ERROR_NAME = Result

    End Function

End Module
