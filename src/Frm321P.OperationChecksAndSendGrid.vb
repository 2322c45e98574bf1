' Runs the form's server-side violation checks, deletes an operation from the not-sent list, loads
' the sent-operations grid, and keeps the sent tab's controls in step with the selected row. Each
' check routine follows the same path. DefParamFilter is called with three empty strings, an
' EXECUTE statement is built from them and from form or global values, and a SqlDataAdapter fills
' a DataSet on the shared gConString. The RC column of the first row is then turned into an error
' message. Every database routine shows exceptions through MsgError and closes gConString in
' Finally. Changing tabs refills the operation-type list for that tab and reloads its grid.
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports BCCAS.Data
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class Frm321P
    Inherits System.Windows.Forms.Form

    '****************************************************************************************************************
    '*** Автоматическое выявление нарушений
    '****************************************************************************************************************

    Private Sub CALC_CHECK_CLIENT_OFFSHORE_8()
        '**** Запуск процесса автоматического выявления нарушений ********************************************************************
        Dim DS As New DataSet
        ' RC comes from the RC column of the first returned row. Codes 10, 20 and 30 get a
        ' message, and every other value, including 0, counts as success.
        Dim RC As Integer 'Return Code
        ' These start empty and are handed to DefParamFilter. After the call they are placed into
        ' the SQL text with no quotes added, so whatever they hold has to already be a complete
        ' SQL literal.
        Dim sRESIDENT_ID As String = ""
        Dim sDATA_BEG As String = ""
        Dim sDATA_END As String = ""


        ' Failures while building, running or reading the result all end up in the Catch below as
        ' one generic message.
        Try
            '*** Параметры для фильтра *******************************************************************************************
            DefParamFilter(sRESIDENT_ID, sDATA_BEG, sDATA_END)
            '**********************************************************************************************************************
            ' ВЫПОЛНЕНИЕ ХРАНИМОЙ ПРОЦЕДУРЫ
            Dim DS_KFM_MONITOR As New SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_CLIENT_OFFSHORE " _
                                                                & " @BANK_ID          = " & gBANK_ID.ToString() _
                                                                & ", @UID              = " & BCCAS.Current.User.UID.ToString() _
                                                                & ", @RESIDENT_ID      =  " & sRESIDENT_ID _
                                                                & ",  @DATA_BEG         =  " & sDATA_BEG _
                                                                & ",  @DATA_END         =  " & sDATA_END _
                                                                & ",  @KOD_VAL          = 0,  @DATA_KURS        = 0,  @RC               = 0" _
                                                                , gConString)
            ' The check can run over a whole period of data, so it uses the global timeout instead
            ' of the adapter's default.
            DS_KFM_MONITOR.SelectCommand.CommandTimeout = gCommandTimeout

            '==========================================================================================================================
            DS.Clear()
            ' SqlDataAdapter.Fill opens the connection itself when it is closed, so no explicit
            ' Open is needed before this call.
            DS_KFM_MONITOR.Fill(DS)

            ' If the procedure returns no table or no row, this indexing throws and the user sees
            ' the generic error from the Catch. The Object value is converted implicitly to
            ' Integer.
            RC = DS.Tables(0).Rows(0).Item("RC")

            ' Error codes are checked in a fixed order. Only the first matching code shows a
            ' message, then the routine stops.
            If RC = 10 Then
                '--- Ошибка
                MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 20 Then
                '--- Ошибка
                MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 30 Then
                '--- Ошибка
                Dim NAMEVAL As String = ""
                ' The trimmed currency code from the same row is passed with NAMEVAL so the
                ' message can show the currency's name next to its code.
                VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString().Trim(), NAMEVAL)
                ' DATA_KURS is shown in day.month.year form, matching the date format used
                ' elsewhere in the form.
                MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & NAMEVAL & ") " & " на дату " & Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Me.Text)
                Exit Sub
            Else
                '--- Все нормально, записи в таблицы внесены
            End If

        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace. The CR LF pair puts it on
            ' its own line under the summary.
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            ' Finally runs after every Exit Sub in the error branches too, so the shared
            ' connection is closed on every path out of the routine.
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same flow and return codes as the offshore check; only the stored procedure differs. Any
    ''' change to the RC handling has to be repeated in each CALC_CHECK routine.
    ''' </summary>
    Private Sub CALC_CHECK_3_MONTH_4()
        '**** Запуск процесса автоматического выявления нарушений ********************************************************************
        Dim DS As New DataSet
        ' Interpreted exactly as in the other checks: 10, 20 and 30 are errors, anything else is
        ' success.
        Dim RC As Integer 'Return Code
        ' Filled by DefParamFilter and inserted unquoted, as in the other checks.
        Dim sRESIDENT_ID As String = ""
        Dim sDATA_BEG As String = ""
        Dim sDATA_END As String = ""


        ' Everything from filter building to RC reading is covered by the single Catch below.
        Try
            '*** Параметры для фильтра *******************************************************************************************
            DefParamFilter(sRESIDENT_ID, sDATA_BEG, sDATA_END)
            '**********************************************************************************************************************
            ' ВЫПОЛНЕНИЕ ХРАНИМОЙ ПРОЦЕДУРЫ
            Dim DS_KFM_MONITOR As New SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_3_MONTH " _
                                                                & " @BANK_ID          = " & gBANK_ID.ToString() _
                                                                & ", @UID              = " & BCCAS.Current.User.UID.ToString() _
                                                                & ", @RESIDENT_ID      =  " & sRESIDENT_ID _
                                                                & ",  @DATA_BEG         =  " & sDATA_BEG _
                                                                & ",  @DATA_END         =  " & sDATA_END _
                                                                & ",  @KOD_VAL          = 0,  @DATA_KURS        = 0,  @RC               = 0" _
                                                                , gConString)
            ' Uses the same global timeout as the other checks.
            DS_KFM_MONITOR.SelectCommand.CommandTimeout = gCommandTimeout

            '==========================================================================================================================
            DS.Clear()
            ' Fill opens gConString if it is closed. The Finally below closes it.
            DS_KFM_MONITOR.Fill(DS)

            ' Throws into the Catch if the procedure returns no rows.
            RC = DS.Tables(0).Rows(0).Item("RC")

            ' The success branch does nothing here; the caller decides what to refresh afterwards.
            If RC = 10 Then
                '--- Ошибка
                MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 20 Then
                '--- Ошибка
                MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 30 Then
                '--- Ошибка
                Dim NAMEVAL As String = ""
                ' Currency code and rate date come from the same first row that carried RC = 30.
                VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString().Trim(), NAMEVAL)
                MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & NAMEVAL & ") " & " на дату " & Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Me.Text)
                Exit Sub
            Else
                '--- Все нормально, записи в таблицы внесены
            End If

        Catch ex As Exception
            ' Generic message with the full exception text.
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            ' Runs on the normal path, the error paths and the exception path alike.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a limit currency and a limit amount, both read from form-level fields, to the common
    ''' parameters. It also understands one extra return code, 40.
    ''' </summary>
    Private Sub CALC_CHECK_LIMIT_SUM_3()
        '**** Запуск процесса автоматического выявления нарушений ********************************************************************
        Dim DS As New DataSet
        ' Besides 10, 20 and 30, this procedure can return 40. Any other value is treated as
        ' success.
        Dim RC As Integer 'Return Code
        Dim sRESIDENT_ID As String = ""
        Dim sDATA_BEG As String = ""
        ' Filter strings are inserted unquoted, like in the other checks.
        Dim sDATA_END As String = ""

        ' The limit currency is wrapped in quotes with each single quote doubled, so a value AB'C
        ' is sent as 'AB''C'. The limit sum goes through FormatSumForSQL and is inserted without
        ' quotes.
        Try
            '*** Параметры для фильтра *******************************************************************************************
            DefParamFilter(sRESIDENT_ID, sDATA_BEG, sDATA_END)
            '**********************************************************************************************************************
            ' ВЫПОЛНЕНИЕ ХРАНИМОЙ ПРОЦЕДУРЫ
            Dim DS_KFM_MONITOR As New SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_LIMIT_SUM " _
                                                                & " @BANK_ID          = " & gBANK_ID.ToString() _
                                                                & ", @UID              = " & BCCAS.Current.User.UID.ToString() _
                                                                & ", @RESIDENT_ID      =  " & sRESIDENT_ID _
                                                                & ",  @DATA_BEG         =  " & sDATA_BEG _
                                                                & ",  @DATA_END         =  " & sDATA_END _
                                                                & ",  @KOD_VAL_LIMIT    =  '" & Replace(sVALW_CHECK_LIMIT_SUM, "'", "''") & "'" _
                                                                & ",  @SUM_LIMIT        =  " & FormatSumForSQL(sSUM_CHECK_LIMIT_SUM) _
                                                                & ",  @KOD_VAL          = 0,  @DATA_KURS        = 0,  @RC               = 0" _
                                                                , gConString)
            ' Same global timeout as the other checks.
            DS_KFM_MONITOR.SelectCommand.CommandTimeout = gCommandTimeout
            '==========================================================================================================================
            DS.Clear()
            ' One call runs the check and returns the status row.
            DS_KFM_MONITOR.Fill(DS)

            ' RC, KOD_VAL and DATA_KURS are all read from row 0 of table 0.
            RC = DS.Tables(0).Rows(0).Item("RC")

            ' Code 40 is specific to the limit-sum checks and reports that no turnover codes are
            ' configured.
            If RC = 10 Then
                '--- Ошибка
                MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 20 Then
                '--- Ошибка
                MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 30 Then
                '--- Ошибка
                Dim NAMEVAL As String = ""
                ' Code 30 reports the currency and date for which no exchange rate was found.
                VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString().Trim(), NAMEVAL)
                MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & NAMEVAL & ") " & " на дату " & Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Me.Text)
                Exit Sub
            ElseIf RC = 40 Then
                '--- Ошибка
                MsgError("Не указаны коды ВО, используемые при расчете оборотов.", Me.Text)
                ' Stops without refreshing anything, so the grids keep their previous contents.
                Exit Sub
            Else
                '--- Все нормально, записи в таблицы внесены
            End If

        Catch ex As Exception
            ' Any exception, including a missing RC column, ends up here.
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            ' Connection is closed on every exit path.
            gConString.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Same as CALC_CHECK_LIMIT_SUM_3 but runs the _PS procedure and takes its limit currency and
    ''' sum from the separate _PS fields. The two limits can therefore differ.
    ''' </summary>
    Private Sub CALC_CHECK_LIMIT_SUM_PS_2()
        '**** Запуск процесса автоматического выявления нарушений ********************************************************************
        Dim DS As New DataSet
        ' Codes 10, 20, 30 and 40 are reported; all others mean success.
        Dim RC As Integer 'Return Code
        Dim sRESIDENT_ID As String = ""
        Dim sDATA_BEG As String = ""
        Dim sDATA_END As String = ""

        ' Limit currency is quoted with doubled single quotes; the sum is inserted as
        ' FormatSumForSQL returns it.
        Try
            '*** Параметры для фильтра *******************************************************************************************
            DefParamFilter(sRESIDENT_ID, sDATA_BEG, sDATA_END)
            '**********************************************************************************************************************
            ' ВЫПОЛНЕНИЕ ХРАНИМОЙ ПРОЦЕДУРЫ
            Dim DS_KFM_MONITOR As New SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_LIMIT_SUM_PS " _
                                                                & " @BANK_ID          = " & gBANK_ID.ToString() _
                                                                & ", @UID              = " & BCCAS.Current.User.UID.ToString() _
                                                                & ", @RESIDENT_ID      =  " & sRESIDENT_ID _
                                                                & ",  @DATA_BEG         =  " & sDATA_BEG _
                                                                & ",  @DATA_END         =  " & sDATA_END _
                                                                & ",  @KOD_VAL_LIMIT    =  '" & Replace(sVALW_CHECK_LIMIT_SUM_PS, "'", "''") & "'" _
                                                                & ",  @SUM_LIMIT        =  " & FormatSumForSQL(sSUM_CHECK_LIMIT_SUM_PS) _
                                                                & ",  @KOD_VAL          = 0,  @DATA_KURS        = 0,  @RC               = 0" _
                                                                , gConString)
            ' Same global timeout as the other checks.
            DS_KFM_MONITOR.SelectCommand.CommandTimeout = gCommandTimeout
            '==========================================================================================================================
            DS.Clear()
            ' Fill opens the shared connection if needed.
            DS_KFM_MONITOR.Fill(DS)

            ' No returned row means an exception and the generic message.
            RC = DS.Tables(0).Rows(0).Item("RC")

            ' Error branches are checked in the same order as in CALC_CHECK_LIMIT_SUM_3.
            If RC = 10 Then
                '--- Ошибка
                MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 20 Then
                '--- Ошибка
                MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 30 Then
                '--- Ошибка
                Dim NAMEVAL As String = ""
                ' Currency name lookup for the rate-missing message.
                VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString().Trim(), NAMEVAL)
                MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & NAMEVAL & ") " & " на дату " & Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Me.Text)
                Exit Sub
            ElseIf RC = 40 Then
                '--- Ошибка
                MsgError("Не указаны коды ВО, используемые при расчете оборотов.", Me.Text)
                ' Code 40: no turnover codes configured, nothing else is done.
                Exit Sub
            Else
                '--- Все нормально, записи в таблицы внесены
            End If

        Catch ex As Exception
            ' Generic failure message with the exception text.
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            ' Finally closes gConString even after the Exit Sub branches.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same flow and return codes 10, 20 and 30 as the offshore check, calling the NO_EQ_KODS
    ''' procedure.
    ''' </summary>
    Private Sub CALC_CHECK_NO_EQ_KODS_1()
        '**** Запуск процесса автоматического выявления нарушений ********************************************************************
        Dim DS As New DataSet
        ' No code 40 here; only 10, 20 and 30 are reported.
        Dim RC As Integer 'Return Code
        Dim sRESIDENT_ID As String = ""
        Dim sDATA_BEG As String = ""
        Dim sDATA_END As String = ""


        ' Filter values are built and inserted exactly as in the other checks.
        Try
            '*** Параметры для фильтра *******************************************************************************************
            DefParamFilter(sRESIDENT_ID, sDATA_BEG, sDATA_END)
            '**********************************************************************************************************************
            ' ВЫПОЛНЕНИЕ ХРАНИМОЙ ПРОЦЕДУРЫ
            Dim DS_KFM_MONITOR As New SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_NO_EQ_KODS " _
                                                                & " @BANK_ID          = " & gBANK_ID.ToString() _
                                                                & ", @UID              = " & BCCAS.Current.User.UID.ToString() _
                                                                & ", @RESIDENT_ID      =  " & sRESIDENT_ID _
                                                                & ",  @DATA_BEG         =  " & sDATA_BEG _
                                                                & ",  @DATA_END         =  " & sDATA_END _
                                                                & ",  @KOD_VAL          = 0,  @DATA_KURS        = 0,  @RC               = 0" _
                                                                , gConString)
            ' Same global timeout as the other checks.
            DS_KFM_MONITOR.SelectCommand.CommandTimeout = gCommandTimeout
            '==========================================================================================================================
            DS.Clear()
            ' Returns the status row read below.
            DS_KFM_MONITOR.Fill(DS)

            ' Indexing throws into the Catch if no row comes back.
            RC = DS.Tables(0).Rows(0).Item("RC")

            ' First matching error code wins and ends the routine.
            If RC = 10 Then
                '--- Ошибка
                MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 20 Then
                '--- Ошибка
                MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Me.Text)
                Exit Sub
            ElseIf RC = 30 Then
                '--- Ошибка
                Dim NAMEVAL As String = ""
                ' Looks up the currency name for the rate-missing message.
                VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString().Trim(), NAMEVAL)
                MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & NAMEVAL & ") " & " на дату " & Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Me.Text)
                Exit Sub
            Else
                '--- Все нормально, записи в таблицы внесены
            End If

        Catch ex As Exception
            ' Any exception ends here with the full exception text.
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            ' Connection is closed on every exit path.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the not-sent grid reuses the edit button's handler, so editing logic lives
    ''' in one place.
    ''' </summary>
    Private Sub GridDoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridNotSend.DoubleClick
        ' With no rows there is nothing to edit, so the click is ignored.
        If CountNotSend > 0 Then
            btnEdit.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The operation id is found by column name through GetColNumberByName, so reordering grid
    ''' columns does not change which value is read. The Object value is converted to Integer for
    ''' Delete321P.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Delete321P(FGridNotSend.Item(FGridNotSend.CurrentRowIndex, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID")))
    End Sub

    ''' <summary>
    ''' Asks for confirmation, runs ZAPROS_KFM_ALL_DELETE and, on RC 0, reloads the not-sent grid. A
    ''' negative id or a Cancel answer leaves the database untouched. The dialog's default button is
    ''' the second one (Cancel), so pressing Enter does not delete.
    ''' </summary>
    Private Sub Delete321P(ZAPROS_KFM_ALL_ID As Integer)

        ' Receives the single status row returned by the delete procedure.
        Dim DS As New DataSet
        Dim RC As Integer
        Dim Sql As String

        '--- Если ID не определён, то нечего удалять
        If ZAPROS_KFM_ALL_ID < 0 Then Exit Sub

        '--- Подтверждение
        If MsgBox("Вы действительно хотите удалить операцию ?", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2, "Удаление операции") <> MsgBoxResult.Ok Then Exit Sub
        ' Only reached after the user confirmed with OK.
        Try
            ' The tab between @BANK_ID and the equals sign is ordinary whitespace to SQL Server.
            ' The id is an Integer, so its text is always a plain number.
            Sql = "EXECUTE ZAPROS_KFM_ALL_DELETE " _
                                                                & " @BANK_ID" & vbTab & "         = " & Common.gBANK_ID.ToString() _
                                                                & ",  @ZAPROS_KFM_ALL_ID = " & ZAPROS_KFM_ALL_ID.ToString() _
                                                                & ",  @RC                = 0"
            Dim DS_ZAPROS_KFM_ALL_DELETE As New SqlDataAdapter(Sql, gConString)
            DS_ZAPROS_KFM_ALL_DELETE.SelectCommand.CommandTimeout = gCommandTimeout
            DS_ZAPROS_KFM_ALL_DELETE.Fill(DS)
            ' Status of the delete: 0 success, 10 failure. Other values fall through the Select
            ' with no message.
            RC = DS.Tables(0).Rows(0).Item("RC")
            ' On success the grid is refreshed before the message box, so the deleted row is
            ' already gone when the user reads it.
            Select Case RC
                Case 0
                    ' Reloads the not-sent list from the database.
                    FillGridNotSend()
                    MsgBox("Изменения внесены в базу данных.", vbInformation, "Удаление операции")
                Case 10
                    ' Exit Sub inside Try still runs the Finally, which closes the connection.
                    Common.MsgError("Ошибка при удалении операции.", "Удаление операции") : Exit Sub
            End Select

        Catch ex As Exception
            ' Exception text is appended after a line break, under a title naming the delete
            ' action.
            MsgError("Ошибка при удалении операции." & Chr(13) & Chr(10) & ex.ToString, "Удаление операции") : Exit Sub
        Finally
            ' Closes the shared connection after success, failure or exception.
            gConString.Close()
        End Try

    End Sub


    '************************************************************************************************
    '******Выборка операций в отрправке. отправленных и доставленных
    '************************************************************************************************

    Private Sub FillGridSend()
        ' Filled with a single table named KFM_SEND.
        Dim DS As New DataSet

        ' Replaced below by the table's DefaultView, which carries the row filter.
        Dim DV As New DataView

        Dim sRESIDENT_ID As String = ""
        Dim sDATA_BEG As String = ""
        Dim sDATA_END As String = ""

        ' The wait cursor is restored in the Finally, even on error.
        Cursor.Current = Cursors.WaitCursor

        Try
            ' ВЫПОЛНЕНИЕ ХРАНИМОЙ ПРОЦЕДУРЫ
            DefParamFilter(sRESIDENT_ID, sDATA_BEG, sDATA_END)
            ' Overwrites the form-level copies of the filter with the values used for this load.
            memResident_id = sRESIDENT_ID
            memDATA_BEG = sDATA_BEG
            memDATA_END = sDATA_END
            ' @NSET is quoted with doubled single quotes. The filter values are inserted unquoted,
            ' as in the check routines.
            Dim DA_XML_Monitor As New SqlDataAdapter("EXECUTE ZAPROS_KFM_ALL_SEND_SELECT " _
                                                            & " @BANK_ID                = " & gBANK_ID.ToString _
                                                                & ",  @NSET                   = '" & Replace(gUserNSet, "'", "''") & "'" _
                                                                & ", @RESIDENT_ID            =  " & sRESIDENT_ID _
                                                            & ",  @DATA_BEG             =  " & sDATA_BEG _
                                                            & ",  @DATA_END             =  " & sDATA_END _
                                                            , gConString)
            DA_XML_Monitor.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table name KFM_SEND is also the mapping name given to SetTSForGrids, which ties
            ' the grid style to this table.
            DA_XML_Monitor.Fill(DS, "KFM_SEND")  'Заполнение DataSeta

            ' The grid is unbound and its styles dropped before new data is attached.
            FGridSend.TableStyles.Clear()   'Очистка временной таблицы если она была открыта до этого
            FGridSend.DataSource = Nothing
            FGridSend.DataMember = Nothing

            ' The view's row filter decides what the grid shows and what CountSend counts.
            DV = DS.Tables(0).DefaultView
            ' intFiltrSend 0 shows all rows. 1 keeps rows with DATE_Z from midnight today up to,
            ' but not including, midnight of the next day. 2, 3 and 4 test the sixth character of
            ' DBFFILENAME for 0, 5 and 1. SUBSTRING in DataView expressions is 1-based, so
            ' position 6 here is index 5 in the Substring call of GridDocSend_CurrentCellChanged.
            Select Case intFiltrSend
                Case 0 ' ВСЕ
                    DV.RowFilter = ""
                Case 1 'СЕГОДНЯ
                    DV.RowFilter = " DATE_Z >= " & FormatDateForSQL(Format(Date.Now, "dd.MM.yyyy")) & " and  DATE_Z < " & FormatDateForSQL(Format(Date.Now.AddDays(1), "dd.MM.yyyy"))
                Case 2 'ИЕФ ОЭС
                    DV.RowFilter = "SUBSTRING(DBFFILENAME, 6, 1) = '0'"
                Case 3 ' ПРОВЕРКА
                    DV.RowFilter = "SUBSTRING(DBFFILENAME, 6, 1) = '5'"
                Case 4 '  РУКОВОДИТЕЛЬ
                    DV.RowFilter = "SUBSTRING(DBFFILENAME, 6, 1) = '1'"
            End Select

            ' Mono's DataGrid rebuilds a style added after the DataSource from the data's columns: the style comes first.
            If FTS_SEND Is Nothing Then SetTSForGrids("Frm321P_SEND", "KFM_SEND", FTS_SEND, FTS_SENDColumnsCount, gGridFrm321P_SEND, gGridFrm321P_SEND_Flag_User)

            ' FTS_SEND is built only once and then reused on every reload.
            FGridSend.TableStyles.Clear()
            FGridSend.TableStyles.Add(FTS_SEND)

            ' CountSend counts the filtered rows, not every row the procedure returned.
            FGridSend.DataSource = DV
            CountSend = DV.Count

            ' Transfer, edit and report buttons are only usable when at least one row is visible.
            If CountSend > 0 Then
                btnPerenos.Enabled = True
                btnEditSend.Enabled = True
                btnMakeRepDBF.Enabled = True
            Else
                btnPerenos.Enabled = False
                btnEditSend.Enabled = False
                btnMakeRepDBF.Enabled = False
            End If

            ' Shows "current / total". For the first of 12 rows that is "1 / 12", and an empty
            ' view shows "0 / 0".
            LbCountSend.Text = IIf((CountSend = 0), "0", (FGridSend.CurrentCell.RowNumber + 1).ToString).ToString() & " / " & CountSend.ToString

            lbNamerSend.Text = ""
            ' IIf evaluates both of its branches, so the outer CountSend test is what keeps the
            ' grid from being read when it is empty.
            If CountSend > 0 Then lbNamerSend.Text = IIf((CountSend = 0), "", FGridSend.Item(FGridSend.CurrentRowIndex, GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "NAMER")).ToString().Trim())

            ' Selects the first row so the labels and the current row agree.
            If (CountSend > 0) Then FGridSend.Select(0)

        Catch ex As Exception
            ' Any failure in loading or binding is reported under the procedure's name.
            Common.MsgError("Ошибка при выполнении хранимой процедуры ZAPROS_KFM_ALL_SEND_SELECT." & Chr(13) & Chr(10) & ex.ToString(), Me.Text)
        Finally
            ' Closes the connection and restores the cursor on every path.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Refills cmbTypeOper with the operation types allowed on the newly selected tab, selects the
    ''' first one and reloads that tab's grid. Focus() returns whether the control took focus; the
    ''' first tab for which it returns True decides the branch.
    ''' </summary>
    Private Sub TabOperations_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabOperations.SelectedIndexChanged
        If TabSend.Focus() Then
            cmbTypeOper.Items.Clear()
            ' The sent tab offers only type 1, a corrected file sent in reply to the authorized
            ' body.
            cmbTypeOper.Items.Add("1 - передача скорректированного файла в ответ на ИЭС уполномоченного органа")
            cmbTypeOper.SelectedIndex = 0

            FillGridSend()

        ElseIf TabMonitor.Focus() Then
            cmbTypeOper.Items.Clear()
            ' Monitor and not-sent tabs both offer types 0 and 5, with 0 preselected.
            cmbTypeOper.Items.Add("0 - первичная передача файла ОЭС, не содержащего сведений об операции, связанной с финансированием терроризма")
            cmbTypeOper.Items.Add("5 - передача файла с информацией, связанной с финансированием терроризма")
            cmbTypeOper.SelectedIndex = 0

            FillGridMonitor()
        ElseIf TabNotSend.Focus() Then
            cmbTypeOper.Items.Clear()
            cmbTypeOper.Items.Add("0 - первичная передача файла ОЭС, не содержащего сведений об операции, связанной с финансированием терроризма")
            cmbTypeOper.Items.Add("5 - передача файла с информацией, связанной с финансированием терроризма")
            cmbTypeOper.SelectedIndex = 0
            ' Reloads the not-sent grid, the same grid that Delete321P refreshes.
            FillGridNotSend()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the counter, the name label and the transfer button in step with the selected row of
    ''' the sent grid.
    ''' </summary>
    Private Sub GridDocSend_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSend.CurrentCellChanged
        ' Counter in "current / total" form, using CurrentRowIndex plus one.
        LbCountSend.Text = IIf((CountSend = 0), "0", (FGridSend.CurrentRowIndex + 1).ToString) & " / " & CountSend.ToString
        ' Unlike IIf, If short-circuits, so the grid is not read when CountSend is 0.
        lbNamerSend.Text = If((CountSend = 0), "", FGridSend.Item(FGridSend.CurrentRowIndex, GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "NAMER")).ToString().Trim())
        ' CurrentRowIndex is -1 when no row is selected, which leaves transfer disabled.
        If (GridSend.CurrentRowIndex >= 0) Then
            ' Transfer is allowed only for a non-null DBFFILENAME longer than five characters
            ' after trimming, whose sixth character (index 5) is not "1". The length test keeps
            ' Substring from throwing on short names. A name whose sixth character is 1 gives the
            ' disabled state and the explanatory text.
            If (Not IsDBNull(GridSend.Item(GridSend.CurrentRowIndex, GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "DBFFILENAME"))) AndAlso GridSend.Item(GridSend.CurrentRowIndex, GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "DBFFILENAME")).ToString().Trim().Length > 5 AndAlso GridSend.Item(GridSend.CurrentRowIndex, GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "DBFFILENAME")).ToString().Trim().Substring(5, 1) <> "1") Then
                btnPerenos.Enabled = True
                lbText.Text = ""
            Else
                ' Rows from a corrected file cannot be transferred, so the label explains why the
                ' button is off.
                btnPerenos.Enabled = False
                lbText.Text = "(Операции скорректированного файла невозможно перенести в список операций для выгрузки в файл)"
            End If
        Else
            ' No current row: the button is disabled and the explanation cleared.
            btnPerenos.Enabled = False
            lbText.Text = ""
        End If

    End Sub

End Class
