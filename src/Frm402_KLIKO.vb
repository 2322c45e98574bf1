' Lets the user tick banks in a grid, checks a *.SAV output path and the reporting period, then
' runs the 0409402 calculation on the SQL server and hands off to an export routine chosen by
' period. Load_Grid fills grdBANKS from a stored procedure, limited to the current user's banks,
' and rebuilds the shared table style ts. Later code finds the MARK and BANK_ID columns from ts
' and tsColumnsCount. btnRun_Click validates settings, path and selection, then calls FillF402.
' FillF402 clears earlier results and calls F402_CALC once per ticked row over the shared
' connection gConString.
Imports System.IO
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Math

Partial Public Class Frm402_KLIKO
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnCurBank As System.Windows.Forms.Button
    Friend WithEvents grdBANKS As System.Windows.Forms.DataGrid
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents tbPath As System.Windows.Forms.TextBox
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel

    ''' <summary>
    ''' Filled by btnRun_Click with the two-digit month and the trimmed year text, then passed to
    ''' FillF402 and the missing-fields report.
    ''' </summary>
    Dim sMonth, sYear As String

    ''' <summary>
    ''' Row count of the filtered view, not of the raw table. Every loop that reads grid rows by
    ''' index runs from 0 to this value minus 1, so it must match the grid last bound by Load_Grid.
    ''' </summary>
    Public lngBANKSCount As Long

    ''' <summary>
    ''' Reused on every Load_Grid call and never created there, so it must already hold a
    ''' DataGridTableStyle before the first call. Together with tsColumnsCount it is how
    ''' GetColNumberByName locates a column.
    ''' </summary>
    Dim ts As DataGridTableStyle
    Dim tsColumnsCount As Integer

#Region " BANKS "

    ''' <summary>
    ''' Rebinds grdBANKS to a fresh filtered view and rebuilds ts to match. lngBANKSCount, ts and
    ''' tsColumnsCount stay consistent for btnRun_Click and FillF402 only after this has completed.
    ''' </summary>
    Public Sub Load_Grid(ByVal sender As System.Windows.Forms.Form)
        Dim dsBANKS As New DataSet
        Dim dvBANKS As New DataView

        Dim i As Integer

        ' Reset first, so a failed fill leaves the count at 0 and later row loops see no rows.
        lngBANKSCount = 0

        Try
            Dim da As New SqlDataAdapter("EXECUTE BANKS_SELECT_WITH_MARK", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(dsBANKS, "BANKS_")

            dvBANKS = dsBANKS.Tables(0).DefaultView
            ' A user with banks 3 and 7 gets "BANK_ID in (3,7)". A user with none gets "1 = 0",
            ' which matches no row, so the grid is empty and the count is 0.
            dvBANKS.RowFilter = If(BCCAS.Current.User.Banks.Any(), String.Format("BANK_ID in ({0})", String.Join(",", BCCAS.Current.User.Banks)), "1 = 0")
            grdBANKS.TableStyles.Clear()

            grdBANKS.DataSource = dvBANKS
            ' Taken after the filter, so it counts only rows the user may see.
            lngBANKSCount = dvBANKS.Count

            tsColumnsCount = 0

            'Удаление всех стилей таблицы DataGridTableStyle
            ts.GridColumnStyles.Clear()

            ts.AllowSorting = True

            ts.ReadOnly = True
            ts.ColumnHeadersVisible = False    'Должна ли таблица отображать заголовки столбцов
            ' Must equal the table name given to Fill ("BANKS_"), or the grid will not apply this
            ' style to the bound view.
            ts.MappingName = "BANKS_"          'Имя таблицы базы данных
            ts.RowHeadersVisible = True        'Отображать/не отображать выделенный столбец слева
            ts.HeaderFont = New Font("Microsoft Sans Serif", CType(8.25, Single), FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray   'Цвет фона чередующихся строк
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Both column objects are built on each pass, but only the one matching the column
            ' name is added. Columns not listed below get no style and are not displayed.
            For i = 0 To dsBANKS.Tables(0).Columns.Count - 1

                ' Создание строкового столбца таблицы
                Dim dtsCOL As New DataGridTextBoxColumn
                Dim dtsCOLCheckBox As New DataGridBoolColumn
                'Только для чтения
                dtsCOL.ReadOnly = True
                dtsCOL.NullText = ""
                dtsCOL.Alignment = System.Windows.Forms.HorizontalAlignment.Left
                dtsCOLCheckBox.ReadOnly = True
                dtsCOLCheckBox.NullText = ""
                dtsCOLCheckBox.Alignment = System.Windows.Forms.HorizontalAlignment.Center
                dtsCOLCheckBox.AllowNull = False

                Select Case Trim(dsBANKS.Tables(0).Columns(i).ColumnName)
                    Case "BANK_ID"
                        dtsCOL.HeaderText = "BANK_ID"
                        dtsCOL.MappingName = "BANK_ID"
                        ' Width 0 hides the id but keeps it in the style, so FillF402 can still
                        ' read it by column number.
                        dtsCOL.Width = 0
                        ts.GridColumnStyles.Add(dtsCOL)
                        tsColumnsCount += 1
                    ' Shown as a check box with nulls disallowed. Convert.ToBoolean on this cell
                    ' is what decides whether a bank is processed.
                    Case "MARK"
                        dtsCOLCheckBox.HeaderText = ""
                        dtsCOLCheckBox.MappingName = "MARK"
                        dtsCOLCheckBox.Width = 30
                        ts.GridColumnStyles.Add(dtsCOLCheckBox)
                        tsColumnsCount += 1
                    Case "NAMEB"
                        dtsCOL.HeaderText = "Полное наименование"
                        dtsCOL.MappingName = "NAMEB"
                        dtsCOL.Width = 300
                        ts.GridColumnStyles.Add(dtsCOL)
                        tsColumnsCount += 1
                    Case "OGRNB"
                        dtsCOL.HeaderText = "Основн.гос.рег.ном."
                        dtsCOL.MappingName = "OGRNB"
                        dtsCOL.Width = 100
                        ts.GridColumnStyles.Add(dtsCOL)
                        tsColumnsCount += 1
                    Case "REGNB"
                        dtsCOL.HeaderText = "Рег.ном./пор.ном."
                        dtsCOL.MappingName = "REGNB"
                        dtsCOL.Width = 100
                        dtsCOL.Alignment = System.Windows.Forms.HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(dtsCOL)
                        tsColumnsCount += 1
                    Case "OKPOB"
                        dtsCOL.HeaderText = "Код ОКПО"
                        dtsCOL.MappingName = "OKPOB"
                        dtsCOL.Width = 80
                        dtsCOL.Alignment = System.Windows.Forms.HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(dtsCOL)
                        tsColumnsCount += 1
                    Case "BIK"
                        dtsCOL.HeaderText = "БИК"
                        dtsCOL.MappingName = "BIK"
                        dtsCOL.Width = 80
                        dtsCOL.Alignment = System.Windows.Forms.HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(dtsCOL)
                        tsColumnsCount += 1
                    Case "OKATO"
                        dtsCOL.HeaderText = "ОКАТО"
                        dtsCOL.MappingName = "OKATO"
                        dtsCOL.Width = 100
                        dtsCOL.Alignment = System.Windows.Forms.HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(dtsCOL)
                        tsColumnsCount += 1
                    Case "ADRES"
                        dtsCOL.HeaderText = "Юридический адрес"
                        dtsCOL.MappingName = "ADRES"
                        dtsCOL.Width = 300
                        ts.GridColumnStyles.Add(dtsCOL)
                        tsColumnsCount += 1
                    Case "POST_ADRES"
                        dtsCOL.HeaderText = "Почтовый адрес"
                        dtsCOL.MappingName = "POST_ADRES"
                        dtsCOL.Width = 300
                        ts.GridColumnStyles.Add(dtsCOL)
                        tsColumnsCount += 1
                End Select
            Next

            grdBANKS.TableStyles.Clear()
            ' The style goes in only after all column styles are added, so the grid lays out the
            ' finished set.
            grdBANKS.TableStyles.Add(ts)

            'Автоматическое выделение первой строки после заполнения грида
            If lngBANKSCount > 0 Then
                grdBANKS.Select(0)
            End If

            ' Only enabled when more than one bank is visible.
            If lngBANKSCount > 1 Then
                btnCurBank.Enabled = True
            Else
                btnCurBank.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы BANKS. " & vbCrLf & ex.ToString, Text)
        Finally
            ' Closes the shared connection on both success and failure.
            gConString.Close()
        End Try
    End Sub

#End Region

#Region " btnRun "

    ' Обработчик кнопки " btnRun "
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click

        Dim myPathPath As String
        Dim myPathFileName As String
        Dim myCountBanks As Integer

        Dim msg As String

        Dim myIndex As Integer
        Dim i As Integer

        Dim myBoolFillF402 As Boolean

        Dim myBoolExportToKLIKO As Boolean

        Dim strMonthAndYear As String

        ' Pads the 1-based month index to two digits. Index 2 gives "03" and index 10 gives "11".
        sMonth = IIf(Len(CType(cmbMonth.SelectedIndex + 1, String)) < 2, "0" & CType(cmbMonth.SelectedIndex + 1, String), CType(cmbMonth.SelectedIndex + 1, String))
        sYear = cmbYear.Text.Trim

        myBoolExportToKLIKO = True

        ' For example "2016" & "07" gives "201607".
        strMonthAndYear = sYear & sMonth

        msg = ""
        myIndex = 0

        ' This is a string comparison. The message reads gDateOTKAZMakeReports as year in
        ' characters 0–3 and month in 4–5, so both sides are fixed-width YYYYMM and sort like
        ' dates. Plain And evaluates both operands.
        If gPR_OTKAZ And strMonthAndYear >= gDateOTKAZMakeReports Then
            Beep()
            MsgBox("Из-за отказа от технической поддержки Вы не можете формировать отчёт по форме 0409402 " & _
                   "начиная с 01." & gDateOTKAZMakeReports.Trim.Substring(4, 2) & "." & gDateOTKAZMakeReports.Trim.Substring(0, 4), MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Сообщение")
            Exit Sub
        End If

        ' OrElse skips the dialog for user "000". Anyone else continues only after pressing OK.
        If gUserNSet = "000" OrElse MsgBox("Внимание !!!" & vbCrLf & vbCrLf & _
                                  "Вы не имеете доступа ко всей информации." & vbCrLf & _
                                  "Ваш сетевой номер - " & Chr(34) & gUserNSet & Chr(34) & vbCrLf & vbCrLf & _
                                  "Экспорт всей информации, выполняется Пользователем " & _
                                  "с сетевым номером - " & Chr(34) & "000" & Chr(34) & "." & vbCrLf & vbCrLf & _
                                  "Продолжить экспорт информации ?", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then

            'проверка наличия пути к каталогам файлов протоколов
            If Len(Trim(gPathProtokol)) = 0 Then
                If Len(Trim(gPathProtokol)) = 0 Then
                    msg = msg & "Не указан путь к каталогу протоколов." & vbCrLf
                End If
                msg = msg & "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> " & _
                            "раздел " & Chr(34) & "Прочие каталоги для хранения и обработки информации" & Chr(34) & ")." & vbCrLf & _
                            "Повторите действия по подготовке информации для отчёта по форме 0409664."
                MsgBox(msg, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            ElseIf Len(Trim(Dir(gPathProtokol, FileAttribute.Directory))) = 0 Then
                Beep()
                MsgBox("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If


            If Len(tbPath.Text.Trim) = 0 Then
                Beep()
                MsgBox("Укажите полный путь к файлу.", MsgBoxStyle.Exclamation, Me.Text)
                tbPath.Focus()
                Exit Sub
            End If
            If UCase(Path.GetExtension(tbPath.Text.Trim).Trim) <> ".SAV" Then
                Beep()
                MsgBox("Укажите файл в формате *.SAV.", MsgBoxStyle.Exclamation, Me.Text)
                tbPath.Focus()
                Exit Sub
            End If

            '2010.10.26
            myPathPath = Path.GetDirectoryName(tbPath.Text.Trim)
            ' GetDirectoryName returns an empty string for a bare file name like "OUT.SAV", so a
            ' directory must be part of the path.
            If Len(myPathPath.Trim) = 0 Then
                Beep()
                MsgBox("Укажите полный путь к файлу.", MsgBoxStyle.Exclamation, Me.Text)
                tbPath.Focus()
                Exit Sub
            End If
            If Len(Trim(Dir(myPathPath, FileAttribute.Directory))) = 0 Then
                Beep()
                MsgBox("Указанный каталог не найден.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            myPathFileName = Path.GetFileNameWithoutExtension(tbPath.Text.Trim)
            ' The file name without extension must be 1 to 8 characters. "F402_2016.SAV" gives 9
            ' characters and is rejected.
            If Len(myPathFileName.Trim) <= 0 Or Len(myPathFileName.Trim) > 8 Then
                Beep()
                MsgBox("Слишком длинное (короткое) имя файла.", MsgBoxStyle.Exclamation, Me.Text)
                tbPath.Focus()
                Exit Sub
            End If

            ' Counts the ticked rows only to reject an empty selection. FillF402 walks the same
            ' rows again to do the work.
            myCountBanks = lngBANKSCount - 1
            For i = 0 To myCountBanks
                If Convert.ToBoolean(grdBANKS.Item(i, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                    myIndex += 1
                End If
            Next

            If myIndex = 0 Then
                BCCAS.Message.Information("Не выбран Банк / Филиал Банка для формирования отчёта по форме №0409402.", Me.Text)
                grdBANKS.Focus()
                Exit Sub
            End If

            ErrorForEdit()

            ' When required fields are missing, the report viewer lists those payments. Cancel
            ' stops before anything is deleted or calculated.
            If F402_CHECK_FILL_NOT_NULL_FIELDS() = False Then

                Dim frmRepViewer As New FrmReportViewer
                frmRepViewer.Text = "Список платежей, у которых отсутствует один из обязательных для заполнения реквизитов"
                frmRepViewer.Show()

                FrmReportViewer.Print_F402_CHECK_FILL_NOT_NULL_FIELDS(0, sYear, sMonth, "")

                If MsgBox("В процессе расчёта отчёта по форме 0409402 выявлены платежи," & vbCrLf & _
                          "у которых отсутствует один из обязательных для заполнения реквизитов." & vbCrLf & _
                          "Данные платежи не войдут в расчёт отчёта по форме 0409402." & vbCrLf & vbCrLf & _
                          "Продолжить экспорт информации?", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, Me.Text) <> MsgBoxResult.Ok Then
                    Exit Sub
                End If

            End If

            ' The export below runs only when FillF402 returns True. Only the final message and the
            ' Excel step require both results to be True.
            myBoolFillF402 = FillF402(sYear, sMonth)
            If myBoolFillF402 = False Then Exit Sub

            ' 2010.10.25
            If FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.10.2008") Then
                ' Each cutoff is later than the one before, so the first branch whose cutoff lies
                ' after the period picks the exporter. 09.2008 uses ExportToKLIKO, 06.2016 uses
                ' ExportToKLIKO_After010113, and 07.2016 or later uses ExportToKLIKO_After010716.
                myBoolExportToKLIKO = ExportToKLIKO()
            ElseIf FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2010") Then
                myBoolExportToKLIKO = ExportToKLIKO_After011008()
            ElseIf FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2011") Then
                myBoolExportToKLIKO = ExportToKLIKO_After010110()
            ElseIf FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2012") Then
                'технология с 01.01.2011 (добавлены строки, поля MM)
                myBoolExportToKLIKO = ExportToKLIKO_After010111()
            ElseIf FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2013") Then
                'технология с 01.01.2012 (добавлены таблицы ***_ALL, уделены таблицы ***_MM)
                myBoolExportToKLIKO = ExportToKLIKO_After010112()

            ElseIf FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.07.2016") Then
                myBoolExportToKLIKO = ExportToKLIKO_After010113()
            Else
                myBoolExportToKLIKO = ExportToKLIKO_After010716()

            End If


            If myBoolFillF402 = True And myBoolExportToKLIKO = True Then
                If MsgBox("Подготовка информации для отчёта по форме 0409402 выполнена." & vbCrLf & "Для экспорта информации в программу KLIKO сформирован файл : " & tbPath.Text.Trim & vbCrLf & _
                          "Вывести данные в Excel ?", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
                    Me.Focus()
                    ' Output "1" is produced for every period.
                    ExportKLIKOToExcel("1")
                    ' Output "2" is added only for quarter-end months (03, 06, 09, 12) in 2012,
                    ' and for every month from 2013 on.
                    If FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2012") And FormatDateForEqual("01." & sMonth & "." & sYear) < FormatDateForEqual("01.01.2013") And (sMonth = "03" Or sMonth = "06" Or sMonth = "09" Or sMonth = "12") Then
                        ExportKLIKOToExcel("2")
                    ElseIf FormatDateForEqual("01." & sMonth & "." & sYear) >= FormatDateForEqual("01.01.2013") Then
                        ExportKLIKOToExcel("2")
                    End If
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Works in two steps on gConString. First one delete call clears the user's F402 and F402_ALL
    ''' rows for the period. Then one F402_CALC call runs per ticked grid row. Returns False on the
    ''' first failure, after showing its message.
    ''' </summary>
    Private Function FillF402(ByVal myYear As String, ByVal myMonth As String) As Boolean

        Dim dsBANKS As New DataSet
        Dim cmdDB As New SqlCommand

        Dim myRC As Integer
        Dim myBankID As Integer
        Dim myCountBanks As Integer

        ' Starts True and is set to False by any failure path. The Finally blocks read it to
        ' decide whether to close the connection.
        FillF402 = True

        StatusBarPanel1.Text = "... Ждите. Выполняется расчет формы 0409402 ..."

        Try
            cmdDB.Connection = gConString
            ' The user id is inlined into the SQL text, while year and month go in as parameters.
            cmdDB.CommandText = " EXECUTE F402_F402_ALL_DELETE " & _
            " @UID     = " & BCCAS.Current.User.UID.ToString & _
            ", @YEAR    = @YEAR" & _
            ", @MONTH   = @MONTH" & _
            ", @RC      = " & "0"
            cmdDB.Parameters.Clear()
            cmdDB.Parameters.AddWithValue("@YEAR", myYear.Trim)
            cmdDB.Parameters.AddWithValue("@MONTH", myMonth.Trim)
            cmdDB.CommandTimeout = gCommandTimeout

            ' Opened once here and left open across the delete and the whole calculation loop.
            cmdDB.Connection.Open()

            myRC = -999
            ' ExecuteScalar returns Nothing when no row comes back, and If turns that into -999.
            ' Any code not listed below, such as 0, counts as success.
            myRC = If(cmdDB.ExecuteScalar, -999)
            Select Case myRC
                Case -999
                    MsgError("Процедура F402_F402_ALL_DELETE не вернула код возврата.", Me.Text)
                    FillF402 = False
                Case 10
                    MsgError("Ошибка удаления информации из таблицы F402.", Me.Text)
                    FillF402 = False
                Case 20
                    MsgError("Ошибка удаления информации из таблицы F402_ALL.", Me.Text)
                    FillF402 = False
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из таблиц F402 и F402_ALL." & vbCrLf & ex.ToString, Me.Text)
            FillF402 = False
            cmdDB.Connection.Close()

        Finally
            StatusBarPanel1.Text = ""
            ' Closes only on failure. On success the open connection carries over into the
            ' calculation loop.
            If Not FillF402 Then cmdDB.Connection.Close()
        End Try
        If FillF402 = False Then Exit Function

        Try
            Cursor.Current = Cursors.WaitCursor

            myCountBanks = lngBANKSCount - 1
            ' Row positions follow the grid's current view order. The bank id is taken from the
            ' same row, so the order does not matter.
            For myBankID = 0 To myCountBanks

                If Convert.ToBoolean(grdBANKS.Item(myBankID, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then

                    cmdDB.CommandText = " EXECUTE F402_CALC " & _
                    " @BANK_ID = @BANK_ID" & _
                    ", @UID     = " & BCCAS.Current.User.UID.ToString & _
                    ", @YEAR    = @YEAR" & _
                    ", @MONTH   = @MONTH" & _
                    ", @RC      = " & "0"
                    cmdDB.Parameters.Clear()
                    ' Reads the id from the zero-width BANK_ID column of the same row.
                    cmdDB.Parameters.AddWithValue("@BANK_ID", grdBANKS.Item(myBankID, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                    cmdDB.Parameters.AddWithValue("@YEAR", myYear.Trim)
                    cmdDB.Parameters.AddWithValue("@MONTH", myMonth.Trim)
                    cmdDB.CommandTimeout = gCommandTimeout

                    myRC = -999
                    myRC = If(cmdDB.ExecuteScalar, -999)
                    Select Case myRC
                        Case -999
                            MsgError("Процедура F402_CALC не вернула код возврата.", Me.Text)
                            FillF402 = False
                            ' Exit Function inside Try still runs the Finally below, which closes
                            ' the connection and restores the cursor.
                            Exit Function
                        Case 10
                            MsgError("Ошибка удаления информации из таблицы F402.", Me.Text)
                            FillF402 = False
                            Exit Function
                        Case 15
                            MsgError("Ошибка удаления информации из таблицы F402_ALL.", Me.Text)
                            FillF402 = False
                            Exit Function
                        Case 20
                            MsgError("Ошибка записи в таблицу F402.", Me.Text)
                            FillF402 = False
                            Exit Function
                        Case 25
                            MsgError("Ошибка записи в таблицу F402_ALL.", Me.Text)
                            FillF402 = False
                            Exit Function
                    End Select

                End If
            Next

        Catch ex As Exception
            MsgError("Ошибка при выполнении расчета формы №0409402." & vbCrLf & ex.ToString, Me.Text)
            FillF402 = False

        Finally
            StatusBarPanel1.Text = ""
            ' Closes the connection on every path through the loop: completion, early exit or
            ' exception.
            cmdDB.Connection.Close()
            Cursor.Current = Cursors.Default
        End Try

    End Function

#End Region

End Class
