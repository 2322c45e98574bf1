' Runs a user-selected set of server-side monitoring checks on bank operations and refreshes the
' monitor grid. It also provides keyboard navigation, launchers for the add and edit dialog, and a
' helper that selects a grid row. BtnRunMonitor_Click checks twelve flags and hands off to
' CALC_321P, which calls each enabled check in a fixed order and then FillGridMonitor. Each shown
' check follows one path: DefParamFilter fills three filter strings, these are spliced into an
' EXECUTE statement for one stored procedure, the RC column of the first result row is mapped to
' an error message, and the shared gConString is closed in Finally. Each check catches its own
' exceptions, so a failing check shows a message and the later checks still run.
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML.Excel
Imports System.Web

Partial Public Class Frm321P
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Enter acts like Tab here. Setting e.Handled stops the combo box from processing the key
    ''' itself. The SelectNextControl arguments mean: move forward, tab stops only, include nested
    ''' controls, and wrap past the last control back to the first.
    ''' </summary>
    Private Sub cmbTypeOper_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeOper.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Unlike cmbTypeOper, Enter does not follow the tab order here. Focus always jumps straight to
    ''' cmbFIO, whatever control comes next in the tab sequence.
    ''' </summary>
    Private Sub cmbStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbFIO.Focus()
        End If
    End Sub

    Private Sub tbKOD_TELEFON_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKOD_TELEFON.TextChanged
        ' Runs on every text change, including each typed character and each paste, so
        ' FiltrInputNumber sees the box's full current text each time.
        FiltrInputNumber(tbKOD_TELEFON)
    End Sub

    ''' <summary>
    ''' Opens the shared add/edit dialog with PRAdd set to True. ShowDialog is modal, so this
    ''' handler does not return until the dialog is closed.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim Frm321P_ADD As New Frm321P_ADD
        Frm321P_ADD.PRAdd = True
        Frm321P_ADD.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the same dialog with PRAdd False. Before ShowDialog it sets the shared Frm321P.FGrid
    ''' to GridNotSend and sets CurrentGrid to the text "NotSend", so both values are in place
    ''' before the modal dialog starts running.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim Frm321P_ADD As New Frm321P_ADD
        Frm321P_ADD.PRAdd = False
        Frm321P.FGrid = GridNotSend
        Frm321P_ADD.CurrentGrid = "NotSend"
        Frm321P_ADD.ShowDialog()
    End Sub

    ''' <summary>
    ''' IRes is set to 1 and never changed. The If at the end therefore treats it as True on both
    ''' branches, and FillGridMonitor runs even when no criterion is enabled and only the message
    ''' was shown.
    ''' </summary>
    Private Sub BtnRunMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRunMonitor.Click
        Dim IRes As Integer = 1

        ' All twelve flags are combined with And, not AndAlso, so every flag is evaluated. The
        ' message appears only when every flag is False; one enabled check is enough to reach
        ' CALC_321P.
        If blnCHECK_NO_EQ_KODS_1 = False And blnCHECK_LIMIT_SUM_PS_2 = False And blnCHECK_LIMIT_SUM_3 = False And blnCHECK_3_MONTH_4 = False _
            And blnCHECK_11030_11050_11060_PERMANENT_5 = False And blnCHECK_11030_11050_11060_6 = False And blnCHECK_13020_12060_7 = False _
            And blnCHECK_CLIENT_OFFSHORE_8 = False And blnCHECK_PARTNER_OFFSHORE_9 = False And blnCHECK_PARTNER_BANK_OFFSHORE_10 = False _
            And blnCHECK_TERROR_11 = False And blnCHECK_UNDER_CONTROL_12 = False Then
            MsgBox("В настройке автоматических рекомендаций не указаны критерии отбора информации.", MsgBoxStyle.Information, Text)
        Else
            CALC_321P()
        End If

        ' An Integer used as a condition is True when it is nonzero. With IRes fixed at 1, this
        ' call always happens. It comes on top of the FillGridMonitor call at the end of
        ' CALC_321P.
        If IRes Then FillGridMonitor()

    End Sub

    ''' <summary>
    ''' Deselects the first Count rows and scans column IndexItemID for ITEM_ID. Because the loop
    ''' does not stop at a hit, the last matching row wins. For example, with Count 3, column values
    ''' 5, 7, 7 and ITEM_ID 7, IndexFind ends at 2. If nothing matches, row 0 is selected, but only
    ''' when Count &gt; 0. With Count 0 the loop and the fallback are both skipped. Count must not
    ''' exceed the grid's row count. A cell that CInt cannot convert, such as DBNull, throws.
    ''' </summary>
    Public Shared Sub ChangeOperInForm(ByVal FGrid As System.Windows.Forms.DataGrid, ByVal ITEM_ID As Integer, ByVal IndexItemID As Integer, ByVal Count As Integer)
        Dim i As Integer, BooItemFind As Boolean = False, IndexFind As Integer

        For i = 0 To Count - 1
            FGrid.UnSelect(i)
            If CInt(FGrid.Item(i, IndexItemID)) = ITEM_ID Then
                BooItemFind = True
                IndexFind = i
            End If
        Next
        If BooItemFind Then
            FGrid.CurrentRowIndex = IndexFind
            FGrid.Select(IndexFind)
        Else
            If Count > 0 Then
                FGrid.CurrentRowIndex = 0
                FGrid.Select(0)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs the enabled checks one after another in the numbered order 1 to 12, each as its own
    ''' call. It then refills the monitor grid once at the end, whatever checks ran or failed. The
    ''' wait cursor covers the whole sequence.
    ''' </summary>
    Private Sub CALC_321P()

        Cursor.Current = Cursors.WaitCursor

        '-------------  1. Выявление операций по переводу денежных средств, осуществляемых между одним плательщиком и одним получателем, взаимосвязанными лицами, по счетам из разных групп (код счета по плану счетов) -------------
        If blnCHECK_NO_EQ_KODS_1 Then
            CALC_CHECK_NO_EQ_KODS_1()
        End If
        '- 2. Выявление операций по переводу денежных средств в размере, превышающем лимиты, согласно подпунктам 3.2 и 3.3пункта 3 Положения Банка России от 2 марта 2012 года № 375-П -----------------------------------
        If blnCHECK_LIMIT_SUM_PS_2 Then
            CALC_CHECK_LIMIT_SUM_PS_2()
        End If
        '--------------- 3. Выявление иных операций с денежными средствами в размере, превышающем лимиты, согласно подпункту 3.1 пункта 3 Положения Банка России от 2 марта 2012 года № 375-П -----------------------
        If blnCHECK_LIMIT_SUM_3 Then
            CALC_CHECK_LIMIT_SUM_3()
        End If
        '------ 4. Выявление за смежные календарные дни иных операций с денежными средствами на определенную сумму. -------------------------------------------------------------------------------------------------
        If blnCHECK_3_MONTH_4 Then
            CALC_CHECK_3_MONTH_4()
        End If

        '--- 5. Выявление операций по переводу денежных средств (поступлению на счет клиента денежных средств), осуществляемых клиентами, у кого операции по приему от плательщика на банковский счет наличных денежных средств составляет не менее определенного процента от всех операции по зачислению на банковский счет -----------------------------------------------------------------------------------------------------
        If blnCHECK_11030_11050_11060_PERMANENT_5 Then
            CALC_CHECK_11030_11050_11060_PERMANENT_5()
        End If

        '------- 6. Выявление операций по списанию наличных денежных средств с банковских счетов ------------------------------------------------------------------------------------------------------
        If blnCHECK_11030_11050_11060_6 Then
            CALC_CHECK_11030_11050_11060_6()
        End If

        '---------- 7. Выявление расчетных (в том числе клиентских) операций с юридическими лицами, имеющими признаки «транзитности» ----------------------------------------------------------
        If blnCHECK_13020_12060_7 Then
            CALC_CHECK_13020_12060_7()
        End If
        '----------------- 8. Выявление операций, связанных с переводом денежных средств своих клиентов в пользу нерезидентов из офшорных зон --------------------------------------------------------------------
        If blnCHECK_CLIENT_OFFSHORE_8 Then
            CALC_CHECK_CLIENT_OFFSHORE_8()
        End If
        '------------- 9. Выявление операций, связанных с переводом денежных средств в пользу нерезидентов-партнеров из офшорных зон --------------------------------------------------------------------------------
        If blnCHECK_PARTNER_OFFSHORE_9 Then
            CALC_CHECK_PARTNER_OFFSHORE_9()
        End If
        '------ 10. Выявление операций по переводу денежных средств своих клиентов в пользу банков-нерезидентов, расположенных в офшорных зонах с высоким риском ---------------------------------------------------------
        If blnCHECK_PARTNER_BANK_OFFSHORE_10 Then
            CALC_CHECK_PARTNER_BANK_OFFSHORE_10()
        End If
        '------------- 11. Выявление расчетных операций своих клиентов – юридических лиц, по счетам которых осуществляются списания денежных средств по операциям, не соответствующим данному юридическому лицу ------------------------------------
        If blnCHECK_TERROR_11 Then
            CALC_CHECK_TERROR_11()
        End If
        '-------------------- 12. Выявление операций по зачислению денежных средств на счета клиентов -----------------------------------------------------------------------------------------------------------------
        If blnCHECK_UNDER_CONTROL_12 Then
            CALC_CHECK_UNDER_CONTROL_12()
        End If
        ' Runs after every enabled check has finished, so the grid reflects the combined results
        ' of all checks in this pass.
        FillGridMonitor()

        ' Restores the cursor only after all checks and the grid refill have completed.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub CALC_CHECK_11030_11050_11060_PERMANENT_5()
        Dim DS As New DataSet
        Dim taskC As SqlClient.SqlDataAdapter
        Dim RC As Integer

        Dim sRESIDENT As String = ""
        Dim sFilter As String = ""
        Dim sDateEnd As String = ""

        Try

            ' The three strings start empty and are passed to DefParamFilter. Whatever they hold
            ' afterwards is spliced into the command text unchanged.
            DefParamFilter(sRESIDENT, sFilter, sDateEnd)

            ' The command is plain concatenated text with no quoting added. sRESIDENT, sFilter and
            ' sDateEnd must therefore already be valid T-SQL literals; a date, for instance, needs
            ' its own quotes. The day count is trimmed first, so " 30 " becomes "30". @KOD_VAL,
            ' @DATA_KURS and @RC are always sent as 0, and results come back through the result
            ' set rather than these arguments.
            taskC = New SqlClient.SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_11030_11050_11060_PERMANENT " & _
                                                 " @BANK_ID          = " & gBANK_ID.ToString & _
                                                 ", @UID              = " & BCCAS.Current.User.UID.ToString & _
                                                 ", @RESIDENT_ID      =  " & sRESIDENT & _
                                                 ",  @N_DAYS           =  " & sCount_CHECK_11030_11050_11060_PERMANENT_5.Trim & _
                                                 ",  @DATA_BEG         =  " & sFilter & _
                                                 ",  @DATA_END         =  " & sDateEnd & _
                                                 ",  @KOD_VAL          = 0," & _
                                                 "  @DATA_KURS        = 0,  @RC               = 0", gConString)
            ' Without this line the command would use SqlCommand's 30-second default. Setting it
            ' lets long-running checks be governed by the global gCommandTimeout.
            taskC.SelectCommand.CommandTimeout = gCommandTimeout
            DS.Clear()
            ' Executes the procedure and loads every result set it returns into DS. Only Tables(0)
            ' is read below.
            taskC.Fill(DS)

            ' The procedure must return at least one row with an RC column in its first result
            ' set. An empty result makes Rows(0) throw, which lands in the Catch. The Object value
            ' is converted implicitly to Integer.
            RC = DS.Tables(0).Rows(0).Item("RC")

            ' RC values: 10 means deleting from ZAPROS_KFM_MONITOR failed, 20 means writing to it
            ' failed, and 30 means a currency rate is missing. 0 means success. Any other value
            ' matches no Case and passes without a message.
            Select Case RC
                Case 10
                    MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Text)
                Case 20
                    MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Text)
                Case 30
                    Dim Val_Name As String = ""
                    ' For code 30 the same first row must also carry KOD_VAL and DATA_KURS. The
                    ' trimmed currency code is passed to VALW_GetName together with Val_Name, and
                    ' the message then shows the code, Val_Name and the rate date formatted as
                    ' dd.MM.yyyy.
                    VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString.Trim, Val_Name)
                    MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & Val_Name & ") " & " на дату " & _
                             Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Text)
                Case 0
                    Exit Select
            End Select

        Catch ex As Exception
            ' ex.ToString includes the exception type and stack trace, so the user sees the full
            ' technical detail, not just the message.
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & vbNewLine & ex.ToString, Text)
        Finally
            ' Runs on success and on failure alike, so each check hands the shared gConString back
            ' closed before the next check in CALC_321P starts.
            gConString.Close()
        End Try

    End Sub

    Private Sub CALC_CHECK_11030_11050_11060_6()
        Dim DS As New DataSet
        Dim taskC As SqlClient.SqlDataAdapter
        Dim RC As Integer

        Dim sRESIDENT As String = ""
        Dim sFilter As String = ""
        Dim sDateEnd As String = ""

        Try

            DefParamFilter(sRESIDENT, sFilter, sDateEnd)

            ' The only differences from check 5 are the procedure name and the source of the day
            ' count. The raw-literal rules for the three filter strings are the same.
            taskC = New SqlClient.SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_11030_11050_11060 " & _
                                                 " @BANK_ID          = " & gBANK_ID.ToString & _
                                                 ", @UID              = " & BCCAS.Current.User.UID.ToString & _
                                                 ", @RESIDENT_ID      =  " & sRESIDENT & _
                                                 ",  @N_DAYS           =  " & sCount_CHECK_11030_11050_11060_6.Trim & _
                                                 ",  @DATA_BEG         =  " & sFilter & _
                                                 ",  @DATA_END         =  " & sDateEnd & _
                                                 ",  @KOD_VAL          = 0," & _
                                                 "  @DATA_KURS        = 0,  @RC               = 0", gConString)

            taskC.SelectCommand.CommandTimeout = gCommandTimeout
            DS.Clear()
            taskC.Fill(DS)

            ' As in the other checks, a missing first row or a missing RC column throws and is
            ' reported by the Catch below, not by the Select.
            RC = DS.Tables(0).Rows(0).Item("RC")

            Select Case RC
                Case 10
                    MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Text)
                Case 20
                    MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Text)
                Case 30
                    Dim Val_Name As String = ""
                    VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString.Trim, Val_Name)
                    MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & Val_Name & ") " & " на дату " & _
                             Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Text)
                Case 0
                    Exit Select
            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & vbNewLine & ex.ToString, Text)
        Finally
            ' Closing here keeps the shared connection state consistent for check 7, which
            ' CALC_321P may call right after this one.
            gConString.Close()
        End Try

    End Sub

    Private Sub CALC_CHECK_13020_12060_7()
        Dim DS As New DataSet
        Dim taskC As SqlClient.SqlDataAdapter
        Dim RC As Integer

        Dim sRESIDENT As String = ""
        Dim sFilter As String = ""
        Dim sDateEnd As String = ""

        Try

            DefParamFilter(sRESIDENT, sFilter, sDateEnd)

            ' With @N_DAYS gone, the order becomes bank, user, resident, begin date, end date,
            ' then the three zeroed arguments. Named parameters make the order irrelevant to the
            ' procedure.
            taskC = New SqlClient.SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_13020_12060 " & _
                                                 " @BANK_ID          = " & gBANK_ID.ToString & _
                                                 ", @UID              = " & BCCAS.Current.User.UID.ToString & _
                                                 ", @RESIDENT_ID      =  " & sRESIDENT & _
                                                 ",  @DATA_BEG         =  " & sFilter & _
                                                 ",  @DATA_END         =  " & sDateEnd & _
                                                 ",  @KOD_VAL          = 0," & _
                                                 "  @DATA_KURS        = 0,  @RC               = 0", gConString)
            taskC.SelectCommand.CommandTimeout = gCommandTimeout
            DS.Clear()
            taskC.Fill(DS)

            RC = DS.Tables(0).Rows(0).Item("RC")

            ' The RC codes and messages are the same as in the other checks, so one procedure's
            ' 10, 20 or 30 is reported exactly like another's.
            Select Case RC
                Case 10
                    MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Text)
                Case 20
                    MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Text)
                Case 30
                    Dim Val_Name As String = ""
                    VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString.Trim, Val_Name)
                    MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & Val_Name & ") " & " на дату " & _
                             Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Text)
                Case 0
                    Exit Select
            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & vbNewLine & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Check 12 is the last check CALC_321P runs. It uses ZAPROS_KFM_MONITOR_CHECK_UNDER_CONTROL
    ''' with the same six-argument form as check 7 and no day count.
    ''' </summary>
    Private Sub CALC_CHECK_UNDER_CONTROL_12()
        Dim DS As New DataSet
        Dim taskC As SqlClient.SqlDataAdapter
        Dim RC As Integer

        Dim sRESIDENT As String = ""
        Dim sFilter As String = ""
        Dim sDateEnd As String = ""

        Try

            DefParamFilter(sRESIDENT, sFilter, sDateEnd)

            taskC = New SqlClient.SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_UNDER_CONTROL " & _
                                                 " @BANK_ID          = " & gBANK_ID.ToString & _
                                                 ", @UID              = " & BCCAS.Current.User.UID.ToString & _
                                                 ", @RESIDENT_ID      =  " & sRESIDENT & _
                                                 ",  @DATA_BEG         =  " & sFilter & _
                                                 ",  @DATA_END         =  " & sDateEnd & _
                                                 ",  @KOD_VAL          = 0," & _
                                                 "  @DATA_KURS        = 0,  @RC               = 0", gConString)
            taskC.SelectCommand.CommandTimeout = gCommandTimeout
            DS.Clear()
            taskC.Fill(DS)

            ' Every check expects its result at Tables(0).Rows(0). A procedure that returns extra
            ' result sets first would move RC out of that position.
            RC = DS.Tables(0).Rows(0).Item("RC")

            Select Case RC
                Case 10
                    MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Text)
                Case 20
                    MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Text)
                Case 30
                    Dim Val_Name As String = ""
                    VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString.Trim, Val_Name)
                    MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & Val_Name & ") " & " на дату " & _
                             Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Text)
                Case 0
                    Exit Select
            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & vbNewLine & ex.ToString, Text)
        Finally
            ' Because this is the final check, the Finally here leaves gConString closed for the
            ' FillGridMonitor call that follows in CALC_321P.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Check 11 calls ZAPROS_KFM_MONITOR_CHECK_TERROR with the date-window-only parameter set
    ''' shared by checks 7 to 12.
    ''' </summary>
    Private Sub CALC_CHECK_TERROR_11()
        Dim DS As New DataSet
        Dim taskC As SqlClient.SqlDataAdapter
        Dim RC As Integer

        Dim sRESIDENT As String = ""
        Dim sFilter As String = ""
        Dim sDateEnd As String = ""

        Try

            DefParamFilter(sRESIDENT, sFilter, sDateEnd)

            taskC = New SqlClient.SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_TERROR " & _
                                                 " @BANK_ID          = " & gBANK_ID.ToString & _
                                                 ", @UID              = " & BCCAS.Current.User.UID.ToString & _
                                                 ", @RESIDENT_ID      =  " & sRESIDENT & _
                                                 ",  @DATA_BEG         =  " & sFilter & _
                                                 ",  @DATA_END         =  " & sDateEnd & _
                                                 ",  @KOD_VAL          = 0," & _
                                                 "  @DATA_KURS        = 0,  @RC               = 0", gConString)
            taskC.SelectCommand.CommandTimeout = gCommandTimeout
            DS.Clear()
            taskC.Fill(DS)

            ' The value 0 counts as success. Only 10, 20 and 30 produce a message, and any other
            ' code is ignored silently.
            RC = DS.Tables(0).Rows(0).Item("RC")

            Select Case RC
                Case 10
                    MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Text)
                Case 20
                    MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Text)
                Case 30
                    Dim Val_Name As String = ""
                    VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString.Trim, Val_Name)
                    MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & Val_Name & ") " & " на дату " & _
                             Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Text)
                Case 0
                    Exit Select
            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & vbNewLine & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Check 10 calls ZAPROS_KFM_MONITOR_CHECK_PARTNER_BANK_OFFSHORE. Its flow matches check 11:
    ''' filters, execute, read RC, report, close.
    ''' </summary>
    Private Sub CALC_CHECK_PARTNER_BANK_OFFSHORE_10()
        Dim DS As New DataSet
        Dim taskC As SqlClient.SqlDataAdapter
        Dim RC As Integer

        Dim sRESIDENT As String = ""
        Dim sFilter As String = ""
        Dim sDateEnd As String = ""

        Try

            DefParamFilter(sRESIDENT, sFilter, sDateEnd)

            taskC = New SqlClient.SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_PARTNER_BANK_OFFSHORE " & _
                                                 " @BANK_ID          = " & gBANK_ID.ToString & _
                                                 ", @UID              = " & BCCAS.Current.User.UID.ToString & _
                                                 ", @RESIDENT_ID      =  " & sRESIDENT & _
                                                 ",  @DATA_BEG         =  " & sFilter & _
                                                 ",  @DATA_END         =  " & sDateEnd & _
                                                 ",  @KOD_VAL          = 0," & _
                                                 "  @DATA_KURS        = 0,  @RC               = 0", gConString)
            ' The timeout applies to the single EXECUTE. A procedure that runs past
            ' gCommandTimeout throws, and the Catch reports it.
            taskC.SelectCommand.CommandTimeout = gCommandTimeout
            DS.Clear()
            taskC.Fill(DS)

            RC = DS.Tables(0).Rows(0).Item("RC")

            Select Case RC
                Case 10
                    MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Text)
                Case 20
                    MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Text)
                Case 30
                    Dim Val_Name As String = ""
                    VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString.Trim, Val_Name)
                    MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & Val_Name & ") " & " на дату " & _
                             Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Text)
                Case 0
                    Exit Select
            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & vbNewLine & ex.ToString, Text)
        Finally
            ' Closes the shared connection even if Fill or the row access threw, before CALC_321P
            ' moves on to check 11.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Check 9 calls ZAPROS_KFM_MONITOR_CHECK_PARTNER_OFFSHORE with the same argument layout as
    ''' check 10. It runs before check 10 in CALC_321P.
    ''' </summary>
    Private Sub CALC_CHECK_PARTNER_OFFSHORE_9()
        Dim DS As New DataSet
        Dim taskC As SqlClient.SqlDataAdapter
        Dim RC As Integer

        Dim sRESIDENT As String = ""
        Dim sFilter As String = ""
        Dim sDateEnd As String = ""

        Try

            DefParamFilter(sRESIDENT, sFilter, sDateEnd)

            taskC = New SqlClient.SqlDataAdapter(" EXECUTE ZAPROS_KFM_MONITOR_CHECK_PARTNER_OFFSHORE " & _
                                                 " @BANK_ID          = " & gBANK_ID.ToString & _
                                                 ", @UID              = " & BCCAS.Current.User.UID.ToString & _
                                                 ", @RESIDENT_ID      =  " & sRESIDENT & _
                                                 ",  @DATA_BEG         =  " & sFilter & _
                                                 ",  @DATA_END         =  " & sDateEnd & _
                                                 ",  @KOD_VAL          = 0," & _
                                                 "  @DATA_KURS        = 0,  @RC               = 0", gConString)
            taskC.SelectCommand.CommandTimeout = gCommandTimeout
            DS.Clear()
            taskC.Fill(DS)

            ' The procedure reports its outcome in a result column. Because it is passed @RC = 0,
            ' any RC coming back is read from the returned row, not from an output parameter.
            RC = DS.Tables(0).Rows(0).Item("RC")

            Select Case RC
                Case 10
                    MsgError("Ошибка при удалении записей из таблицы ZAPROS_KFM_MONITOR.", Text)
                Case 20
                    MsgError("Ошибка при записи в таблицу ZAPROS_KFM_MONITOR.", Text)
                Case 30
                    Dim Val_Name As String = ""
                    VALW_GetName(DS.Tables(0).Rows(0).Item("KOD_VAL").ToString.Trim, Val_Name)
                    MsgError("Не найден курс валюты " & DS.Tables(0).Rows(0).Item("KOD_VAL") & " (" & Val_Name & ") " & " на дату " & _
                             Format(DS.Tables(0).Rows(0).Item("DATA_KURS"), "dd.MM.yyyy") & " в справочнике курсов валют по датам (приложение Нормативно-справочная информация).", Text)
                Case 0
                    Exit Select
            End Select

        Catch ex As Exception
            ' This failure message is the same in every check, so the check that failed can only
            ' be told apart by the exception detail that follows it.
            MsgError("Ошибка при выполнении автоматического выявления нарушений." & vbNewLine & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

End Class
