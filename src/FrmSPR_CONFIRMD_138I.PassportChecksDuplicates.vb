' Runs the checks made before a confirming document is saved against a deal passport, and asks the
' user whether to go on when a check fails; it also handles the document-kind list and the
' control-term fields. ControlMsgForDifrMode picks one check by name and calls a CHECK_* function.
' Each of these builds an EXECUTE string from form fields and the _resident_id, _ps_id and _pd_id
' fields, fills a DataSet and reads RC from its first row. A failure then becomes an OK/Cancel
' prompt, and the answer is written to the ByRef REC flag. ControlDouble, reached through
' CheckControlDouble, does the same for duplicate detection, with the compared attributes chosen
' by settings flags. Each database call closes Common.gConString in a Finally block, so the shared
' connection is closed again after every check.
Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

#Region "Объявление переменных формы"
#End Region

    ''' <summary>
    ''' REC is written only by the chosen check, so callers must set it first. The PR_NOT_CALC case
    ''' never writes it, and every case leaves it untouched when LN_PS is empty. Both TypeMsg and
    ''' each Case label are upper-cased, so "check_d_end_ps" matches "CHECK_D_END_PS". An OK answer
    ''' to a prompt turns a failed check into REC = True, while Cancel leaves it False.
    ''' </summary>
    Private Sub ControlMsgForDifrMode(ByVal Mode As String, ByVal TypeMsg As String, ByRef REC As Boolean)

        ' These are output buffers for the CHECK_* functions. vD_END is reused for whichever date
        ' the chosen check returns, and it stays empty when the procedure returned NULL or was
        ' never called.
        Dim vD_END As String = ""
        Dim vD_OPER As String = ""
        Dim vSUM_CONFIRM_PLUS As String = ""
        Dim vSUM_CONFIRM_MINUS As String = ""

        Select Case TypeMsg.ToUpper
            Case "CHECK_D_END_PS".ToUpper
                'поиск даты завершения исполнения обязательств по контракту в ПС
                If (LN_PS.Text.Trim.Length > 0) Then
                    ' A False result reaches the prompt only when a date came back. Otherwise REC
                    ' stays False and no question is asked.
                    REC = CHECK_D_END_PS(vD_END)
                    If REC = False And vD_END.Trim.Length > 0 Then
                        ' The returned date text is parsed with CDate and shown as dd.MM.yyyy, so
                        ' a stored date-time value prints without its time part.
                        If MsgBox("Дата подтверждающего документа: " & tbD_DOC.Text & vbNewLine _
                                    & "превышает дату завершения исполнения" + vbNewLine _
                                    & "обязательств по контракту: " _
                                    & Format(CDate(vD_END.Trim), "dd.MM.yyyy") & "." + vbNewLine + vbNewLine _
                                    & "Продолжить выполнение операции?" & vbNewLine, _
                                     vbOKCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                            Exit Sub
                        End If
                    End If
                End If
            Case "CHECK_D_CLOSE_PS".ToUpper
                'поиск даты закрытия ПС
                If (LN_PS.Text.Trim.Length > 0) Then
                    ' This follows the end-date pattern, using the passport close date that
                    ' CHECK_D_CLOSE_PS returns in vD_END.
                    REC = CHECK_D_CLOSE_PS(vD_END)
                    If REC = False And vD_END.Trim.Length > 0 Then
                        If MsgBox("Дата подтверждающего документа: " & tbD_DOC.Text & vbNewLine _
                            & "превышает дату закрытия паспорта сделки: " _
                            & Format(CDate(vD_END.Trim), "dd.MM.yyyy") & "." + vbNewLine + vbNewLine _
                            & "Продолжить выполнение операции?" & vbNewLine, _
                             vbOKCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                            Exit Sub
                        End If
                    End If
                End If
            Case "CHECK_SUMK_PS".ToUpper
                'поиск суммы цены контракта в ПС
                If (LN_PS.Text.Trim.Length > 0) Then
                    ' When this box is checked, this case does not write REC, so the caller's
                    ' value passes through unchanged.
                    If Not chkPR_NOT_CALC.Checked Then 'Если не добавляется признак,что документ 
                        'не учитывается в проверке сальдо по услуге, то проверять сумму цены контракта по ПС на соответствие его сумме
                        'фактически подтвержденных подтверждающих документов с учетом данных подтверждающих документов признаком 
                        'корректировки записи.
                        '26.11.2020 Проверяем только ПС по CONTRACT_CODE = 1,2,3,4,9
                        If Mid(LN_PS.Text.Trim, 20, 1) = "1" Or Mid(LN_PS.Text.Trim, 20, 1) = "2" Or Mid(LN_PS.Text.Trim, 20, 1) = "3" Or Mid(LN_PS.Text.Trim, 20, 1) = "4" Or Mid(LN_PS.Text.Trim, 20, 1) = "9" Then
                            ' vD_OPER receives the contract sum from the passport here, not a
                            ' date. The two running totals come back as text for the prompt.
                            REC = CHECK_SUMK_PS(Mode, vD_OPER, vSUM_CONFIRM_PLUS, vSUM_CONFIRM_MINUS)
                            ' As in the date checks, a False result with no contract sum returned
                            ' gives no prompt, so REC stays False.
                            If REC = False And vD_OPER.Trim.Length > 0 Then
                                ' The figures are shown exactly as the procedure's columns were
                                ' converted with ToString, so their decimal separator and
                                ' precision follow the current culture.
                                If MsgBox("Общая сумма подтверждающих документов, " + vbNewLine _
                                        + "с учетом данного подтверждающего документа, " + vbNewLine _
                                        + "превышает сумму контракта по паспорту сделки." + vbNewLine + vbNewLine _
                                        + "Cумма контракта по Паспорту сделки: " _
                                        & vD_OPER + vbNewLine _
                                        + "Общая сумма предыдущих подтверждающиих документов, " + vbNewLine _
                                        + "с учетом детализации со знаком плюс : " _
                                        & vSUM_CONFIRM_PLUS + vbNewLine _
                                        + "Общая сумма предыдущих подтверждающиих документов, " + vbNewLine _
                                        + "с учетом детализации со знаком минус: " _
                                        & vSUM_CONFIRM_MINUS + vbNewLine + vbNewLine + vbNewLine _
                                        & "Продолжить выполнение операции?" & vbNewLine, _
                                          vbOKCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                                    REC = True
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            Case "CHECK_D_PS".ToUpper
                'поиск даты подписания ПС
                If (LN_PS.Text.Trim.Length > 0) Then
                    ' This check warns in the opposite direction: the document date is earlier
                    ' than the signing date returned in vD_END.
                    REC = CHECK_D_PS(vD_END)
                    If REC = False And vD_END.Trim.Length > 0 Then
                        If MsgBox("Дата подтверждающего документа: " & tbD_DOC.Text & vbNewLine _
                                    & "меньше даты подписания  ПС: " _
                                    & Format(CDate(vD_END.Trim), "dd.MM.yyyy") & "." + vbNewLine + vbNewLine _
                                    & "Продолжить выполнение операции?" & vbNewLine, _
                                     vbOKCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                            Exit Sub
                        End If
                    End If
                End If
            Case "PR_NOT_CALC".ToUpper
                'если активирован признак корректировки записи, то просим проверить чекбокс НЕ УЧИТЫВАТЬ В РАСЧЕТЕ
                'сальдо и в расчете раздела 3.1 формы 0409665 и не показывать в ВБК
                If chkKOR.Checked Then
                    ' This message is informational only. Nothing is asked and REC is not changed,
                    ' so this case never blocks the operation.
                    MsgBox("Внимание!" + vbNewLine _
                            + "Указан признак корректировки записи." + vbNewLine + vbNewLine _
                            + "Не забудьте в прежнем подтверждающем документе, который был скорректирован данным подтверждающим документом," + vbNewLine _
                            + "указать признак ""Не учитывать в расчёте сальдо и в расчёте раздела 3.1 формы 0409665 и не показывать в ВБК""" & vbNewLine _
                            , MsgBoxStyle.Information, "Предупреждающее сообщение")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' The three ByRef strings carry the contract sum and the plus and minus totals back to
    ''' ControlMsgForDifrMode. Each is set to an empty string when its column is NULL.
    ''' </summary>
    Private Function CHECK_SUMK_PS(ByVal Mode As String, ByRef SUMK_PS As String, ByRef SUM_CONFIRM_PLUS As String, ByRef SUM_CONFIRM_MINUS As String) As Boolean
        Dim RC As Integer
        Dim sqlTab As New DataSet
        Dim SqlComm As String
        Dim SPR_CONFIRM_ID As String
        Dim REC_SUMK_PS As Boolean

        REC_SUMK_PS = True

        Try
            'если режим "ДОБАВИТЬ", то подтверждающий документ ещё не был подтвержден,
            'если "ИЗМЕНИТЬ", то мы его проверяем вместе с учетом сальдо по сделке
            If Mode = "ADD" Then
                ' The word NULL is pasted straight into the SQL text, so in add mode the procedure
                ' receives no current document id. In every other mode the id stored in _pd_id is
                ' sent.
                SPR_CONFIRM_ID = "NULL"
            Else
                SPR_CONFIRM_ID = _pd_id.ToString
            End If

            ' The output-style parameters are passed as NULL and @RC as 0, and the results are
            ' read from the first row of the first result set rather than from parameters. Text
            ' values are quoted with single quotes doubled, so a currency code O'X becomes 'O''X'.
            ' The Chr(9) tabs only pad the SQL text. @PR_NOT_CALC and @PR_NOT_SALDO are sent as
            ' '*' when their boxes are checked and NULL otherwise.
            SqlComm = "EXECUTE SPR_CONFIRM_CHECK_SUMK " _
                      & " @BANK_ID" & Chr(9) & Chr(9) & Chr(9) & Chr(9) & Chr(9) & Chr(9) & Chr(9) & Chr(9) & Chr(9) & "= " & BCCAS.Current.Bank.ID.ToString _
                      & ",  @RESIDENT_ID           = " & _resident_id.ToString _
                      & ",  @PS_ID                 = " & _ps_id.ToString _
                      & ", @VALK_SPR_CONFIRM      = '" & cmbVALK.Text.Trim.Replace("'", "''") _
                      & "',  @SUMK_SPR_CONFIRM      = " & FormatSumForSQL(tbSUMK.Text.Trim) _
                      & ", @KODD_SPR_CONFIRM      = '" & cmbKODD.Text.Trim.Replace("'", "''") _
                      & "',  @DIRECTION_SPR_CONFIRM = " & "NULL" _
                      & ",  @TYPE_SPR_CONFIRM      = " & "NULL" _
                      & ",  @PD_ID                 = " & SPR_CONFIRM_ID _
                      & ",  @PR_NOT_CALC           = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString _
                      & ", @PR_NOT_SALDO          = " & IIf(chkPR_NOT_SALDO.Checked = False, "NULL", "'*'").ToString _
                      & ", @PR_PROC_PLAT          = " & "NULL" _
                      & ",  @SUMK_PS               = " & "NULL" _
                      & ",  @SUM_CONFIRM_PLUS      = " & "NULL" _
                      & ",  @SUM_CONFIRM_MINUS     = " & "NULL" _
                      & ",  @RC                    = 0"
            Dim da As New SqlDataAdapter(SqlComm, Common.gConString)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(sqlTab)
            ' If the procedure returns no row, Rows(0) throws and the Catch reports the error and
            ' returns False.
            If (IsDBNull(sqlTab.Tables(0).Rows(0).Item("SUMK_PS"))) Then
                SUMK_PS = ""
            Else
                SUMK_PS = sqlTab.Tables(0).Rows(0).Item("SUMK_PS").ToString
            End If
            If (IsDBNull(sqlTab.Tables(0).Rows(0).Item("SUM_CONFIRM_PLUS"))) Then
                SUM_CONFIRM_PLUS = ""
            Else
                SUM_CONFIRM_PLUS = sqlTab.Tables(0).Rows(0).Item("SUM_CONFIRM_PLUS").ToString
            End If
            If (IsDBNull(sqlTab.Tables(0).Rows(0).Item("SUM_CONFIRM_MINUS"))) Then
                SUM_CONFIRM_MINUS = ""
            Else
                SUM_CONFIRM_MINUS = sqlTab.Tables(0).Rows(0).Item("SUM_CONFIRM_MINUS").ToString
            End If
            ' RC is read as an Object and converted implicitly to Integer. A NULL RC throws and
            ' ends in the Catch.
            RC = sqlTab.Tables(0).Rows(0).Item("RC")
            ' Codes other than 0, 10 and 100 leave the result True. An exception makes it False in
            ' the Catch. Code 100 is silent here and the caller shows
            ' the warning; code 10 reports here and also returns False.
            Select Case RC
                Case 0
                    REC_SUMK_PS = True
                Case 10
                    REC_SUMK_PS = False
                    ' The sum is cleared so that the caller's prompt, which needs a non-empty sum,
                    ' is skipped after this error box.
                    SUMK_PS = ""
                    MsgError("Паспорт сделки или предыдущее условие контракта" + vbNewLine _
                             + "c указанным кодом валюты не найдены в базе данных.", Me.Text)
                Case 100
                    REC_SUMK_PS = False
            End Select
        Catch ex As Exception
            REC_SUMK_PS = False
            MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_SUMK." + vbNewLine + ex.ToString, Me.Text)
        Finally
            ' This runs after both success and failure, so the shared connection is left closed
            ' for the next check.
            Common.gConString.Close()
        End Try

        Return REC_SUMK_PS
    End Function
    ''' <summary>
    ''' This uses the same call-and-read pattern as CHECK_SUMK_PS, comparing the contract end date
    ''' with the document date in tbD_DOC. Unlike there, code 10 does not clear D_END, so whatever
    ''' the procedure returned in that column still reaches the caller.
    ''' </summary>
    Private Function CHECK_D_END_PS(ByRef D_END As String) As Boolean
        Dim RC As Integer
        Dim sqlTab As New DataSet
        Dim SqlComm As String
        Dim REC_D_END As Boolean

        REC_D_END = True
        Try
            ' FormatDateForSQL turns the typed document date into the literal the procedure
            ' receives. The passport is identified by _resident_id and _ps_id, not by the text in
            ' LN_PS.
            SqlComm = "EXECUTE CHECK_D_END " _
                      & " @BANK_ID" & Chr(9) & Chr(9) & "   = " & BCCAS.Current.Bank.ID.ToString _
                      & ",  @RESIDENT_ID  = " & _resident_id.ToString _
                      & ",  @PS_ID        = " & _ps_id.ToString _
                      & ", @D_OPER       = " & FormatDateForSQL(tbD_DOC.Text.Trim) _
                      & ",  @D_END        = " & "NULL" _
                      & "" _
                      & ",  @RC           = 0"
            Dim da As New SqlDataAdapter(SqlComm, Common.gConString)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(sqlTab)
            ' A NULL column becomes an empty string, and the caller treats an empty string as no
            ' date to show.
            If (IsDBNull(sqlTab.Tables(0).Rows(0).Item("D_END"))) Then
                D_END = ""
            Else
                D_END = sqlTab.Tables(0).Rows(0).Item("D_END").ToString
            End If
            RC = sqlTab.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0
                    REC_D_END = True
                Case 10
                    REC_D_END = False
                    MsgError("Паспорт сделки не найден в базе данных.", Me.Text)
                Case 100
                    REC_D_END = False
            End Select
        Catch ex As Exception
            REC_D_END = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_END." + vbNewLine + ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try

        Return REC_D_END
    End Function
    ''' <summary>
    ''' This mirrors CHECK_D_END_PS, using the CHECK_D_CLOSE procedure and its D_CLOSE column. The
    ''' caller shows the returned close date when this returns False.
    ''' </summary>
    Private Function CHECK_D_CLOSE_PS(ByRef D_CLOSE As String) As Boolean
        Dim RC As Integer
        Dim sqlTab As New DataSet
        Dim SqlComm As String
        Dim REC_D_CLOSE As Boolean

        REC_D_CLOSE = True
        Try
            SqlComm = "EXECUTE CHECK_D_CLOSE " _
                      & " @BANK_ID" & Chr(9) & Chr(9) & "    = " & BCCAS.Current.Bank.ID.ToString _
                      & ",  @RESIDENT_ID  = " & _resident_id.ToString _
                      & ",  @PS_ID        = " & _ps_id.ToString _
                      & ", @D_OPER       = " & FormatDateForSQL(tbD_DOC.Text.Trim) _
                      & ",  @D_CLOSE      = " & "NULL" _
                      & "" _
                      & ",  @RC           = 0"
            Dim da As New SqlDataAdapter(SqlComm, Common.gConString)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(sqlTab)
            If (IsDBNull(sqlTab.Tables(0).Rows(0).Item("D_CLOSE"))) Then
                D_CLOSE = ""
            Else
                D_CLOSE = sqlTab.Tables(0).Rows(0).Item("D_CLOSE").ToString
            End If
            RC = sqlTab.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0
                    REC_D_CLOSE = True
                Case 10
                    REC_D_CLOSE = False
                    MsgError("Паспорт сделки не найден в базе данных.", Me.Text)
                Case 100
                    REC_D_CLOSE = False
            End Select
        Catch ex As Exception
            REC_D_CLOSE = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_CLOSE." + vbNewLine + ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try

        Return REC_D_CLOSE
    End Function
    ''' <summary>
    ''' This mirrors CHECK_D_END_PS, using CHECK_D_PS and its D_PS column. The caller uses that date
    ''' to warn about a document dated earlier.
    ''' </summary>
    Private Function CHECK_D_PS(ByRef D_PS As String) As Boolean
        Dim RC As Integer
        Dim sqlTab As New DataSet
        Dim SqlComm As String
        Dim REC_D_PS As Boolean

        REC_D_PS = True
        Try
            SqlComm = "EXECUTE CHECK_D_PS " _
                      & " @BANK_ID" & Chr(9) & Chr(9) & "    = " & BCCAS.Current.Bank.ID.ToString _
                      & ",  @RESIDENT_ID  = " & _resident_id.ToString _
                      & ",  @PS_ID        = " & _ps_id.ToString _
                      & ", @D_OPER       = " & FormatDateForSQL(tbD_DOC.Text.Trim) _
                      & ",  @D_PS        = " & "NULL" _
                      & "" _
                      & ",  @RC           = 0"
            Dim da As New SqlDataAdapter(SqlComm, Common.gConString)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(sqlTab)
            If (IsDBNull(sqlTab.Tables(0).Rows(0).Item("D_PS"))) Then
                D_PS = ""
            Else
                D_PS = sqlTab.Tables(0).Rows(0).Item("D_PS").ToString
            End If
            RC = sqlTab.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0
                    REC_D_PS = True
                Case 10
                    REC_D_PS = False
                    MsgError("Паспорт сделки не найден в базе данных.", Me.Text)
                Case 100
                    REC_D_PS = False
            End Select
        Catch ex As Exception
            REC_D_PS = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_PS." + vbNewLine + ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try

        Return REC_D_PS
    End Function
    ''' <summary>
    ''' This wrapper lets callers use the duplicate check in an expression. ControlDouble sets REC
    ''' to True on entry, so the initial True here is only a default.
    ''' </summary>
    Private Function CheckControlDouble(ByVal Mode As String) As Boolean
        Dim RC As Boolean = True
        ControlDouble(Mode, RC)
        Return RC
    End Function
    ''' <summary>
    ''' Builds a duplicate search from the attributes that settings enable for this mode, runs
    ''' SPR_CONFIRM_CHECK_DOUBLE, and on code 100 lets the user decide. REC ends True unless the
    ''' user cancels that prompt. Codes other than 0 and 100, and exceptions after their error box,
    ''' also leave it True.
    ''' </summary>
    Private Sub ControlDouble(ByVal Mode As String, ByRef REC As Boolean)
        Dim vPS_ID_ORIGINAL As String  'Id паспорта сделки
        Dim vSPR_ID_ORIGINAL As String 'Id записим справочнике. dbo.SPR_CONFIRM.SPR_ID
        Dim vNPP_ORIGINAL As Object    'Порядковый номер в Паспорт сделки 
        Dim vPS_ID As String           'Id паспорта сделки
        Dim vD_DOC As String           'Дата подтверждающего документа
        Dim vKODD As String            'Код вида документа
        Dim vDIRECTION As String       'Направление платежа
        Dim vN_GTD As String = "NULL"  'Номер таможенной декларации
        Dim vVALP As String            'Валюта документа
        Dim vSUMP As String            'Сумма документа
        Dim vVALK As String            'Валюта цены контракта
        Dim vSUMK As String            'Сумма цены контракта
        Dim oRC As Integer                 'Код выполнения процедуры
        Dim sqlTab As New DataSet
        Dim SqlComm As String
        Dim ERR_MSG As String = ""
        Dim PROV_DOUBLE As Boolean = False

        REC = True

        If Mode = "ADD" Then   'Если добавляем, то старое значение типа маловероятно
            vPS_ID_ORIGINAL = "NULL"      ' паспорта
            vSPR_ID_ORIGINAL = "NULL"     ' и код док-та
            ' DBNull.Value reaches SQL as NULL through the bound parameter @NPP_ORIGINAL_VALUE,
            ' the only value in this call that is not pasted into the SQL text.
            vNPP_ORIGINAL = DBNull.Value
        Else
            'Иначе старые значения из БД
            vPS_ID_ORIGINAL = _ps_id.ToString
            vSPR_ID_ORIGINAL = _spr_id.ToString
            ' In edit mode the stored passport id, the stored directory id and the trimmed tbNPP
            ' text are sent as the record's original identity.
            vNPP_ORIGINAL = tbNPP.Text.Trim
        End If

        ' Every attribute block follows the same rule. A disabled attribute is sent as NULL. An
        ' enabled one is sent from the form when filled and as NULL when empty, and both enabled
        ' cases set PROV_DOUBLE. Only filled attributes add a line to ERR_MSG, which becomes the
        ' list in the duplicate warning.
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoublePS) Then  '"PS"
            'Если проверка задана, то получаем значение из формы
            If LN_PS.Text.Trim.Length > 0 Then
                ' The id comes from _ps_id, while LN_PS only decides whether a passport is present
                ' and supplies the text for the message.
                vPS_ID = _ps_id.ToString
                ERR_MSG = ERR_MSG & "Паспорт сделки: " & LN_PS.Text.Trim & vbNewLine
            Else
                vPS_ID = "NULL"
            End If
            PROV_DOUBLE = True
        Else
            'Иначе устанавливаем NULL
            vPS_ID = "NULL"
        End If

        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleD_DOC) Then  '"D_DOC"
            'Если проверка задана, то получаем значение из формы
            If tbD_DOC.Text.Trim.Length > 0 Then
                vD_DOC = FormatDateForSQL(tbD_DOC.Text.Trim)
                ERR_MSG = ERR_MSG & "Дата подтверждающего документа: " & tbD_DOC.Text.Trim & vbNewLine
            Else
                vD_DOC = "NULL"
            End If
            PROV_DOUBLE = True
        Else
            'Иначе устанавливаем NULL
            vD_DOC = "NULL"
        End If

        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleKODD) Then  '"KODD"
            'Если проверка задана, то получаем значение из формы
            If cmbKODD.Text.Trim.Length > 0 Then
                ' Text attributes are wrapped in quotes with inner quotes doubled. Sums go through
                ' FormatSumForSQL and the date through FormatDateForSQL.
                vKODD = "'" & cmbKODD.Text.Trim.Replace("'", "''") & "'"
                ERR_MSG = ERR_MSG & "Код вида документа: " & cmbKODD.Text.Trim & vbNewLine
            Else
                vKODD = "NULL"
            End If
            PROV_DOUBLE = True
        Else
            'Иначе устанавливаем NULL
            vKODD = "NULL"
        End If

        ' Direction never takes part in the duplicate search and is always sent as NULL.
        vDIRECTION = "NULL"

        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleVALP) Then  '"VALP"
            'Если проверка задана, то получаем значение из формы
            If cmbVALP.Text.Trim.Length > 0 Then
                vVALP = "'" & cmbVALP.Text.Trim.Replace("'", "''") & "'"
                ERR_MSG = ERR_MSG & "Валюта документа: " & cmbVALP.Text.Trim & vbNewLine
            Else
                vVALP = "NULL"
            End If
            PROV_DOUBLE = True
        Else
            'Иначе устанавливаем NULL
            vVALP = "NULL"
        End If

        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleSUMP) Then  '"SUMP"
            'Если проверка задана, то получаем значение из формы
            If tbSUMP.Text.Trim.Length > 0 Then
                vSUMP = FormatSumForSQL(tbSUMP.Text.Trim)
                ERR_MSG = ERR_MSG & "Сумма документа: " & tbSUMP.Text.Trim & vbNewLine
            Else
                vSUMP = "NULL"
            End If
            PROV_DOUBLE = True
        Else
            'Иначе устанавливаем NULL
            vSUMP = "NULL"
        End If

        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleVALK) Then  '"VALK"
            'Если проверка задана, то получаем значение из формы
            If cmbVALK.Text.Trim.Length > 0 Then
                vVALK = "'" & cmbVALK.Text.Trim.Replace("'", "''") & "'"
                ERR_MSG = ERR_MSG & "Валюта цены контракта: " & cmbVALK.Text.Trim & vbNewLine
            Else
                vVALK = "NULL"
            End If
            PROV_DOUBLE = True
        Else
            'Иначе устанавливаем NULL
            vVALK = "NULL"
        End If

        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleSUMK) Then  '"SUMK"
            'Если проверка задана, то получаем значение из формы
            If tbSUMK.Text.Trim.Length > 0 Then
                vSUMK = FormatSumForSQL(tbSUMK.Text.Trim)
                ERR_MSG = ERR_MSG & "Сумма в валюте цены контракта: " & tbSUMK.Text.Trim & vbNewLine
            Else
                vSUMK = "NULL"
            End If
            PROV_DOUBLE = True
        Else
            'Иначе устанавливаем NULL
            vSUMK = "NULL"
        End If

        ' Unlike the other attributes, an enabled but empty customs declaration number does not
        ' start the search on its own. With only N_GTD enabled and the field empty, no procedure
        ' call happens. With D_DOC also filled, ERR_MSG is non-empty, so vN_GTD becomes the empty
        ' SQL string '' rather than NULL.
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleN_GTD) Then  '"N_GTD"
            'Если проверка задана, то получаем значение из формы
            If tbN_GTD.Text.Trim.Length > 0 Then
                PROV_DOUBLE = True
                vN_GTD = "'" & tbN_GTD.Text.Trim.Replace("'", "''") & "'"
                ERR_MSG = ERR_MSG & "Номер таможенной декларации: " & tbN_GTD.Text.Trim & vbNewLine
            Else
                'В данном случае, первый реквизит точно задан и имеет тип NUMBER, поэтому для проверки пустых значений
                'говорим, что пустая строка не может попасть в поиск по этому реквизиту, а является фактом того,
                'что номер документа или тип ПУ не задан в реальной записи БД, и проверка должна искать
                'запись с NULL-значением, только в случае, если остальные реквизиты уникальности заданы. И только при 
                'этом случае, ставим причан типа сообщения
                If ERR_MSG.Trim.Length > 0 Then
                    PROV_DOUBLE = True
                    vN_GTD = "''"
                End If
            End If
        Else
            'Иначе устанавливаем NULL
            vN_GTD = "NULL"
        End If

        ' When no attribute is enabled, or only an empty N_GTD is, the procedure is not called and
        ' REC stays True.
        If PROV_DOUBLE Then
            Try
                ' The values built above are pasted in as literals. Only @NPP_ORIGINAL is bound,
                ' through the placeholder @NPP_ORIGINAL_VALUE.
                SqlComm = "EXECUTE SPR_CONFIRM_CHECK_DOUBLE " _
                        & " @BANK_ID" & Chr(9) & Chr(9) & Chr(9) & Chr(9) & Chr(9) & Chr(9) & "       = " & BCCAS.Current.Bank.ID.ToString _
                        & ",  @RESIDENT_ID     = " & _resident_id.ToString _
                        & ",  @PS_ID_ORIGINAL  = " & vPS_ID_ORIGINAL _
                        & ",  @SPR_ID_ORIGINAL = " & vSPR_ID_ORIGINAL _
                        & ",  @NPP_ORIGINAL    = @NPP_ORIGINAL_VALUE" _
                        & ",  @PS_ID           = " & vPS_ID _
                        & ",  @D_DOC           = " & vD_DOC _
                        & ",  @KODD            = " & vKODD _
                        & ",  @DIRECTION       = " & vDIRECTION _
                        & ",  @N_GTD           = " & vN_GTD _
                        & ",  @VALP            = " & vVALP _
                        & ",  @SUMP            = " & vSUMP _
                        & ", @VALK            = " & vVALK _
                        & ",  @SUMK            = " & vSUMK _
                        & ", @RC              = 0"
                Dim da As New SqlDataAdapter(SqlComm, Common.gConString)
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                ' AddWithValue infers the SQL type from the value, so the edit-mode text is sent
                ' as a string and the add-mode DBNull as NULL.
                da.SelectCommand.Parameters.AddWithValue("@NPP_ORIGINAL_VALUE", vNPP_ORIGINAL)
                da.Fill(sqlTab)
                ' RC is the only column read. A result with no row throws and ends in the Catch.
                oRC = sqlTab.Tables(0).Rows(0).Item("RC")
                Select Case oRC
                    Case 0
                        REC = True
                    Case 100
                        ' ERR_MSG holds one line per filled attribute. For example, when only the
                        ' passport and the document sum are enabled and filled, the prompt lists
                        ' just those two.
                        If MsgBox("Выявлено дублирование информации по реквизитам: " & vbNewLine _
                                & ERR_MSG & vbNewLine + "Продолжить выполнение операции?" + vbNewLine, _
                                 vbOKCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                        Else
                            REC = False
                        End If
                End Select
            Catch ex As Exception
                ' REC is not changed here, so after this error box it stays True.
                MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_DOUBLE." + vbNewLine + ex.ToString, Me.Text)
            Finally
                Common.gConString.Close()
            End Try
        End If
    End Sub
    'Заполнение списка вид док-та
    Private Sub FillCmbKODD()
        ' Rebuilds the document-kind list for the passport's contract code and a reference date,
        ' then reselects the previously typed kind by exact text. If that kind is not in the new
        ' list, FindStringExact returns -1 and the selection is cleared.
        Dim vKODD As String        'Значение вид док-та
        Dim CONTRACT_CODE As String = ""    'код первой цифры из списка номер документа
        Dim D_DOC As String

        vKODD = cmbKODD.Text
        If LN_PS.Text.Length > 0 Then
            ' Zero-based index 19 is the twentieth character, the same position the sum check
            ' reads, but here the untrimmed text is used.
            CONTRACT_CODE = LN_PS.Text.Substring(19, 1)
        End If
        cmbKODD.Items.Clear()
        'Для формирования списка нужна дата. Если есть предыдущая дата берем её, а если нет, то дату дока-та, если нет - системную
        D_DOC = VK.DefProvDate(1, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_DOC.Text.Trim))
        'читаем список вид док-та
        If VK.Read_CONFIRM_DOC_NAMES(cmbKODD, DS_CONFIRM_DOC, D_DOC, CONTRACT_CODE) = 0 Then
            'Если список не загружен
            cmbKODD.SelectedIndex = -1
        End If
        'Определяем выбор кода док-та из списка
        cmbKODD.SelectedIndex = cmbKODD.FindStringExact(vKODD)
    End Sub

    ''' <summary>
    ''' Unless the form itself is switching controls on or off, disabling the box also unchecks it.
    ''' This keeps a hidden flag from being sent as '*' to SPR_CONFIRM_CHECK_SUMK and from skipping
    ''' the sum check in ControlMsgForDifrMode.
    ''' </summary>
    Private Sub chkPR_NOT_CALC_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPR_NOT_CALC.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not chkPR_NOT_CALC.Enabled Then
            chkPR_NOT_CALC.Checked = False
        End If
    End Sub
    Private Sub chkPR_NOT_CALC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NOT_CALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts like Tab: focus moves forward among tab stops, enters nested containers
            ' and wraps at the end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets tbD_KONTR_SROK to the document date plus a four-character day count; for example, 0045
    ''' gives the date 45 days after tbD_DOC. The field is left empty for НДАН, СВТР or 0000, for
    ''' any trimmed length other than four, for an empty document date, for a non-positive number
    ''' and for any parse failure.
    ''' </summary>
    Private Sub CalcKONTR_SROK()
        If cmbKONTR_SROK.Text.Trim.Length = 4 And tbD_DOC.Text.Trim.Length > 0 _
        And Not cmbKONTR_SROK.Text.Trim.ToUpper = "НДАН" And Not cmbKONTR_SROK.Text.Trim.ToUpper = "СВТР" _
                And Not cmbKONTR_SROK.Text.Trim.ToUpper = "0000" Then
            Try
                If Convert.ToInt32(cmbKONTR_SROK.Text.Trim) > 0 Then
                    ' Convert.ToInt32 and CInt read the same text.
                    ' Common.Convert_DDdotMMdotYYYY_To_Date parses tbD_DOC, and an unparsable date
                    ' throws into the Catch, which empties the field.
                    Dim nDate As DateTime = DateAdd(DateInterval.Day, CInt(cmbKONTR_SROK.Text.Trim), Common.Convert_DDdotMMdotYYYY_To_Date(tbD_DOC.Text.Trim))
                    tbD_KONTR_SROK.Text = Format(nDate, "dd.MM.yyyy")
                Else
                    tbD_KONTR_SROK.Text = ""
                End If

            Catch ex As Exception
                tbD_KONTR_SROK.Text = ""
            End Try
        Else
            tbD_KONTR_SROK.Text = ""
        End If

    End Sub
    Private Sub TabSPR_CONFIRM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabSPR_CONFIRM.SelectedIndexChanged
        ' The date is recomputed whenever TabDopInfo becomes the selected tab, so changes made to
        ' tbD_DOC on another tab show up there.
        If TabSPR_CONFIRM.SelectedTab Is TabDopInfo Then
            CalcKONTR_SROK()
        End If
    End Sub
    Private Sub cmbKONTR_SROK_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKONTR_SROK.EnabledChanged
        ' Disabling clears the term text, which raises TextChanged and recomputes an empty date.
        ' tbD_KONTR_SROK follows the combo's enabled state.
        If EnabledChangedByForm() Then Exit Sub
        tbD_KONTR_SROK.Enabled = cmbKONTR_SROK.Enabled
        If Not cmbKONTR_SROK.Enabled Then
            cmbKONTR_SROK.Text = ""
            tbD_KONTR_SROK.Text = ""
        End If
    End Sub
    Private Sub cmbKONTR_SROK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKONTR_SROK.TextChanged
        ' Four-character entries are upper-cased so the НДАН and СВТР comparisons see a single
        ' case. Every change, including partial typing, recomputes the date.
        If cmbKONTR_SROK.Text.Trim.Length = 4 Then
            cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.ToUpper()
        End If
        CalcKONTR_SROK()
    End Sub
    Private Sub cmbKONTR_SROK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKONTR_SROK.LostFocus
        ' Entries shorter than four characters are left-padded with zeros when focus leaves the
        ' box; for example, 7 becomes 0007. Through TextChanged, that then yields a date 7 days
        ' after the document date.
        If cmbKONTR_SROK.Text.Trim.Length > 0 And cmbKONTR_SROK.Text.Trim.Length < 4 Then
            Dim vREC As String = cmbKONTR_SROK.Text.PadLeft(4, "0"c)
            cmbKONTR_SROK.Text = vREC
        End If

    End Sub
    Private Sub tbD_KONTR_SROK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_KONTR_SROK.TextChanged
        ' A hand-typed control date goes through the shared Common filter while typing and is
        ' formatted when focus leaves the box, separately from the value CalcKONTR_SROK computes.
        Common.FiltrInputDate(tbD_KONTR_SROK)
    End Sub
    Private Sub tbD_KONTR_SROK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_KONTR_SROK.LostFocus
        Common.FormatInputDate(tbD_KONTR_SROK, True)
    End Sub
End Class
