' Saves the violation entered in this dialog, either inserting a new record through
' VIOLATIONS_INSERT or changing the selected record through VIOLATIONS_UPDATE. BtnAdd_Click runs
' the guards first, then collects the resident and reference-document IDs, and builds an EXECUTE
' statement. In that statement the numeric IDs and formatted dates are spliced in as text, while
' the three free-text fields go through parameters added by AddTextParameter. The stored procedure
' reports its outcome in an RC column of the first result row. On success the parent Frm4498U grid
' is refilled and the saved record is reselected by its key. [GLOBAL].VIOLATION_EDIT and
' [GLOBAL].VIOLATION_ADD choose the branch, and the shared Common.gConString is closed in each
' branch's Finally.
Imports System.Data.SqlClient
Imports BCCAS.Data

Partial Public Class Frm4498U_ADD
    Inherits System.Windows.Forms.Form

#Region " Declarations "
#End Region

    ''' <summary>
    ''' Handles both saving modes. The choice between insert and update is read from the [GLOBAL]
    ''' flags, not from anything on this form.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click

        Dim DS As New DataSet
        Dim RC As Integer
        Dim sSQL As String

        Dim sRESIDENT_ID As String = ""
        Dim sVIOLATION_ID_ORIGINAL As String = ""

        ' These hold SQL literal text rather than typed values. Each one is either a number or the
        ' word NULL, and it is pasted into the statement unquoted.
        Dim sSPR_TYPE As String = ""
        Dim sSPR_NUMBER As String = ""
        Dim sSPR_NPP As String = ""
        Dim sVO_ID As String = ""
        Dim sOPL_ID As String = ""
        Dim sPS_ID As String = ""
        Dim sMOD_ID As String = ""
        Dim sPD_ID As String = ""

        ' Records flagged as 173-FZ stop here, before any validation or database call.
        If _Pr173FZ = True Then
            BCCAS.Message.Information("Данное нарушение по 173-ФЗ было выявлено в автоматическом режиме и не подлежит коррекции информации.", "")
            Exit Sub
        End If

        ' When Check returns False, the method exits without any message of its own.
        If Check() = False Then
            Exit Sub
        End If

        ' подготовительная часть
        sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex).Item("RESIDENT_ID")
        ' A resident ID of 0 or below is treated as no client chosen. The user is sent back to the
        ' violation tab with the resident combo focused.
        If Convert.ToInt32(sRESIDENT_ID) <= 0 Then
            Common.MsgError("Выберите Клиента Банка.", Me.Text)
            tab4498U_D.SelectedTab = tabVIOLATION
            cmbResident.Focus()
            Exit Sub
        End If

        ' The eight ID strings are expected to be filled by this call. Later code compares them to
        ' the text "NULL", so that word is a value they can carry.
        FillIDForRefereceDoc(sSPR_TYPE, sSPR_NUMBER, sSPR_NPP, _
                                                      sVO_ID,   _
                                                      sPD_ID,   _
                                                      sOPL_ID,  _
                                                      sPS_ID,   _
                                                      sMOD_ID)

        ' проверяем наличие признаков у норм по НПА
        If sPS_ID.Trim = "NULL" And cmbPS.Text.Trim.Length > 0 Then
            ' When the reference document gives no passport but the combo shows one, the passport
            ' ID is read from DS_PS at the combo's index. This assumes the combo items are in the
            ' same order as the DS_PS rows.
            sPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID").ToString
        End If

        ' Пытаемся сделать коррекцию вручную
        If [GLOBAL].VIOLATION_EDIT = False Then
            'подготовительная часть
            If [GLOBAL].VIOLATION_ADD = True Then ' Добавляем новую запись
                ' A brand-new violation has no original, so @VIOLATION_ID_ORIGINAL gets the
                ' literal NULL.
                sVIOLATION_ID_ORIGINAL = "NULL"
            Else ' Редактируем запись
                ' With no selected grid row there is nothing to refer to, so NULL is used here as
                ' well.
                If GridVIOL.CurrentRowIndex < 0 Then
                    sVIOLATION_ID_ORIGINAL = "NULL"
                Else
                    ' Otherwise the ID shown in the grid's current row is passed as the original
                    ' violation ID.
                    sVIOLATION_ID_ORIGINAL = GridVIOL.CurrentRow.Cells("VIOLATION_ID").FormattedValue.ToString
                End If
            End If

            ' Пытаемся добавить
            Try
                ' @VIOLATION_ID and @VIOLATION_NPP are sent as 0, and the keys of the new record
                ' come back in the result row. IIf evaluates both branches, so FormatDateForSQL
                ' and FormatSumForSQL run even when the box is empty; only their result is
                ' discarded. Year and Month are wrapped in quotes, while the other inserted values
                ' are not.
                sSQL = "EXECUTE VIOLATIONS_INSERT @BANK_ID	          = " & BCCAS.Current.Bank.ID.ToString & _
                       ",  @UID                 = " & BCCAS.Current.User.UID.ToString & _
                       ",  @YEAR                = '" & Frm4498U.Year & _
                       "',  @MONTH               = '" & Frm4498U.Month & _
                       "',  @DECADE              = " & iDecade.ToString & _
                       ",  @RESIDENT_ID         = " & sRESIDENT_ID & _
                       ",  @DATE_VIOLATION      = " & Common.FormatDateForSQL(tbDATE_VIOLATION.Text.Trim) & _
                       ",  @DATE_DEF_VIOLATION  = " & IIf(tbDATE_DEF_VIOLATION.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_DEF_VIOLATION.Text.Trim)) & ", " & _
                       " @KOD_VAL             = @p_KOD_VAL, " & _
                       " @SUM_VIOLATION       = " & IIf(tbSUM_VIOLATION.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUM_VIOLATION.Text.Trim)) & ", " & _
                       " @VIOLATION_ID_ORIGINAL   = " & sVIOLATION_ID_ORIGINAL & ", " & _
                       " @VIOLATION_TYPE      = " & VIOLATION_TYPE & ", " & _
                       " @VIOLATION_ID        = 0, " & _
                       " @VIOLATION_NPP       = 0, " & _
                       " @SPR_TYPE            = " & sSPR_TYPE & ", " & _
                       " @SPR_NUMBER          = " & sSPR_NUMBER & ", " & _
                       " @SPR_NPP             = " & sSPR_NPP & ", " & _
                       " @PS_ID               = " & sPS_ID & ", " & _
                       " @OPL_ID              = " & sOPL_ID & ", " & _
                       " @VO_ID               = " & sVO_ID & ", " & _
                       " @PD_ID               = " & sPD_ID & ", " & _
                       " @MOD_ID              = " & sMOD_ID & ", " & _
                       " @PRIM                = @p_PRIM, " & _
                       " @N_KONTR             = @p_N_KONTR, " & _
                       " @D_KONTR             = " & IIf(tbD_KONTR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_KONTR.Text)) & ", " & _
                       " @RC                  = 0"
                ' The @p_ names in the text are bound below, so currency, note and contract number
                ' never become part of the SQL string.
                Dim da As New SqlClient.SqlDataAdapter(sSQL, Common.gConString)
                AddTextParameter(da.SelectCommand, "@p_KOD_VAL", cmbKOD_VAL.Text)
                AddTextParameter(da.SelectCommand, "@p_PRIM", tbPRIM.Text)
                AddTextParameter(da.SelectCommand, "@p_N_KONTR", tbN_KONTR.Text)

                ' Fill runs the procedure. It needs at least one result table with a row holding
                ' RC, VIOLATION_ID and VIOLATION_NPP, otherwise the lookup throws and the Catch
                ' reports it.
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                da.Fill(DS)
                RC = DS.Tables(0).Rows(0).Item("RC")

                ' An RC other than 0, 10, 40 or 130 matches no Case. It shows no message and
                ' leaves the form open.
                Select Case RC
                    'Записи обновлены
                    Case 0

                        MsgBox("Нарушение добавлено в базу данных.", MsgBoxStyle.Information, Me.Text)
                        '   с последующим обновлением:
                        '   1) фильтра
                        '   2) грида
                        '   3) установить курсор на редактируемую запись грида
                        '   4) закрыть форму редактирования

                        Frm4498U.psbtnRunFilter.Tag = "Обновляем фильтр"
                        ' The tag is set before FillGrid runs on the parent form. The parent is
                        ' reached through GridVIOL, so GridVIOL must sit on a Frm4498U or
                        ' DirectCast throws.
                        DirectCast(GridVIOL.FindForm(), Frm4498U).FillGrid()

                        'фокусируемся на нужной записи

                        GridVIOL.SetCurrentRow(New PrimaryKey From {{"RESIDENT_ID", CInt(sRESIDENT_ID)}, {"VIOLATION_ID", CInt(DS.Tables(0).Rows(0).Item("VIOLATION_ID"))}, {"VIOLATION_NPP", CInt(DS.Tables(0).Rows(0).Item("VIOLATION_NPP"))}})

                        ' The dialog closes only after a successful insert. Every error case
                        ' leaves it open for correction.
                        Me.Close()

                    Case 10
                        Common.MsgError("Ошибка при добавлении записи.", Me.Text)
                    Case 40
                        ' RC 40 means the procedure rejected the currency code, which comes from
                        ' the combo text passed as @p_KOD_VAL.
                        Common.MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                    Case 130
                        ' RC 130 is reported when another record of the same violation already
                        ' uses the same legal norm.
                        Common.MsgError("Дублирование информации." & vbNewLine & "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта." & vbNewLine & "Воспользуйтесь режимом ввода нового нарушения или агрегируйте суммы валютных операций для одинаковых норм нормативных правовых актов в рамках одного нарушения.", Me.Text)
                End Select

            Catch ex As Exception

                ' The full exception text, including the stack trace, is shown to the user.
                Common.MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & vbNewLine & ex.ToString, Me.Text)

            Finally

                ' The Finally runs on success, on error codes and on exceptions, so the shared
                ' connection is always closed after this branch.
                Common.gConString.Close()

            End Try
        Else
            ' Пытаемся изменить информацию о нарушении, внесённого вручную, или рекомендованного системой

            If GridVIOL.CurrentRow.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = "Рекомендовано системой".ToUpper Then
                ' Only rows marked as recommended by the system ask for confirmation, and the
                ' marker comparison ignores case. Answering No cancels the save before anything is
                ' sent.
                If BCCAS.Message.Question("При изменении информации о нарушении, рекомендованного системой, статус нарушения будет изменён на ""Ручной ввод""." &
                              vbNewLine & vbNewLine &
                              "При последующих выявлениях нарушений на основе автоматический рекомендаций за данный отчётный период, данное нарушение выявлено не будет (за исключением случая изменения документа или нормы нормативного правового акта).", "Продолжить коррекцию рекомендованного системой нарушения?", "Коррекция нарушения", False) = DialogResult.No Then
                    Exit Sub
                End If
            End If

            Try

                ' The original resident, ID and sequence number come from the grid's current row,
                ' not from the form fields. @PR_TO_REPORT becomes 1 when the PR_IN cell holds any
                ' value and 0 when it is DBNull.
                sSQL = "EXECUTE VIOLATIONS_UPDATE @BANK_ID	              = " & Common.gBANK_ID.ToString & _
                       ",  @UID                     = " & BCCAS.Current.User.UID.ToString & _
                       ",  @YEAR                    = '" & Frm4498U.Year & _
                       "',  @MONTH                   = '" & Frm4498U.Month & _
                       "',  @DECADE                  = " & iDecade.ToString & _
                       ",  @RESIDENT_ID_ORIGINAL    = " & GridVIOL.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString & _
                       ",  @VIOLATION_ID_ORIGINAL   = " & GridVIOL.CurrentRow.Cells("VIOLATION_ID").FormattedValue.ToString & _
                       ",  @VIOLATION_NPP_ORIGINAL  = " & GridVIOL.CurrentRow.Cells("VIOLATION_NPP").FormattedValue.ToString & _
                       ",  @VIOLATION_TYPE          = " & VIOLATION_TYPE & _
                       ",  @DATE_VIOLATION          = " & Common.FormatDateForSQL(tbDATE_VIOLATION.Text.Trim) & _
                       ",  @DATE_DEF_VIOLATION      = " & IIf(tbDATE_DEF_VIOLATION.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_DEF_VIOLATION.Text.Trim)) & ", " & _
                       " @KOD_VAL                 = @p_KOD_VAL, " & _
                       " @SUM_VIOLATION           = " & IIf(tbSUM_VIOLATION.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUM_VIOLATION.Text.Trim)) & ", " & _
                       " @PR_TO_REPORT	           = " & IIf(IsDBNull(GridVIOL.CurrentRow.Cells("PR_IN").Value), 0, 1) & ", " & _
                       " @VIOLATION_ID            = 0, " & _
                       " @VIOLATION_NPP           = 0, " & _
                       " @SPR_TYPE                = " & sSPR_TYPE & ", " & _
                       " @SPR_NUMBER              = " & sSPR_NUMBER & ", " & _
                       " @SPR_NPP                 = " & sSPR_NPP & ", " & _
                       " @PS_ID                   = " & sPS_ID & ", " & _
                       " @OPL_ID                  = " & sOPL_ID & ", " & _
                       " @VO_ID                   = " & sVO_ID & ", " & _
                       " @PD_ID                   = " & sPD_ID & ", " & _
                       " @MOD_ID                  = " & sMOD_ID & ", " & _
                       " @PRIM                    = @p_PRIM, " & _
                       " @N_KONTR                 = @p_N_KONTR, " & _
                       " @D_KONTR                 = " & IIf(tbD_KONTR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_KONTR.Text)) & ", " & _
                       " @RC                      = 0"

                Dim da As New SqlClient.SqlDataAdapter(sSQL, Common.gConString)
                AddTextParameter(da.SelectCommand, "@p_KOD_VAL", cmbKOD_VAL.Text)
                AddTextParameter(da.SelectCommand, "@p_PRIM", tbPRIM.Text)
                AddTextParameter(da.SelectCommand, "@p_N_KONTR", tbN_KONTR.Text)
                ' Clear removes rows from any existing tables, so the row read below comes from
                ' this update's result.
                DS.Clear()
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                da.Fill(DS)

                ' As with the insert, RC, VIOLATION_ID and VIOLATION_NPP are read from the first
                ' row of the first table.
                RC = DS.Tables(0).Rows(0).Item("RC")

                Select Case RC
                    'Записи обновлены
                    Case 0

                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                        '   с последующим обновлением:
                        '   1) фильтра
                        '   2) грида
                        '   3) установить курсор на редактируемую запись грида

                        Frm4498U.psbtnRunFilter.Tag = "Обновляем фильтр"
                        ' The new key is built from the combo's resident, so editing can move the
                        ' record to a different resident. Unlike the insert branch, the form is
                        ' not closed after a successful edit.
                        DirectCast(GridVIOL.FindForm(), Frm4498U).FillGrid()

                        'фокусируемся на нужной записи

                        GridVIOL.SetCurrentRow(New PrimaryKey From {{"RESIDENT_ID", CInt(sRESIDENT_ID)}, {"VIOLATION_ID", CInt(DS.Tables(0).Rows(0).Item("VIOLATION_ID"))}, {"VIOLATION_NPP", CInt(DS.Tables(0).Rows(0).Item("VIOLATION_NPP"))}})

                    Case 10
                        ' RC 10 is a general failure of the update. It uses the same code values
                        ' as the insert branch.
                        Common.MsgError("Ошибка при коррекции записи.", Me.Text)
                    Case 40
                        Common.MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                    Case 130
                        Common.MsgError("Дублирование информации." & vbNewLine & "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта." & vbNewLine & "Воспользуйтесь режимом ввода нового нарушения или агрегируйте суммы валютных операций для одинаковых норм нормативных правовых актов в рамках одного нарушения.", Me.Text)
                End Select

            Catch ex As Exception

                Common.MsgError("Ошибка при коррекции информации о нарушении." & vbNewLine & ex.ToString, Me.Text)

            Finally

                ' The connection is closed here whatever the outcome of the update.
                Common.gConString.Close()

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Adds a VarChar parameter of size -1, which SqlClient treats as varchar(max).
    ''' </summary>
    Private Shared Sub AddTextParameter(ByVal cmd As SqlCommand, ByVal name As String, ByVal value As String)
        Dim p As SqlParameter = cmd.Parameters.Add(name, SqlDbType.VarChar, -1)
        ' Text that is empty or only whitespace becomes DBNull, so the procedure receives NULL
        ' rather than blanks.
        If value.Trim.Length = 0 Then
            p.Value = DBNull.Value
        Else
            ' Non-blank text is stored untrimmed, keeping any leading or trailing spaces the user
            ' typed.
            p.Value = value
        End If
    End Sub

End Class
