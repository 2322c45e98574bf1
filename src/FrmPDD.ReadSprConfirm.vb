' Loads one confirming document into the form's controls and records the violations attached to
' it. Read_SPR_CONFIRM reads one row from a stored procedure using the bank, _resident_id and
' _pd_id. It fills the edit controls and sets shared fields such as gCurID_PS_ID_Saved, _dog_id,
' _dog_npp, SaveNumberSpravki, PrReadOnly and the SPR_CONFIRM_* identifiers. Depending on the row,
' it also pulls in the linked PS or contract. ViolationAdd walks the rows already loaded into
' DS_VIOLATIONS and inserts each selected one through VIOLATIONS_INSERT. It stops at the first
' return code it reports as an error.
Imports BCCAS
Imports BCCAS.Constants
Imports Microsoft.SqlServer
Imports System.Data.SqlTypes

Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form

#Region " Declarations "

#End Region ' Declarations

#Region " Private methods "

    ''' <summary>
    ''' Needs _resident_id and _pd_id set before the call. If the query fails or returns no rows, it
    ''' shows an error and returns without touching any control or field.
    ''' </summary>
    Private Sub Read_SPR_CONFIRM()
        ' Примечание: SPR_CONFIRM_Enter() 
        Dim cmd As SqlClient.SqlCommand
        Dim dr As DataRow
        Dim result As BCCAS.Security.ExecuteQueryInfo

        ' Calls a stored procedure, so the three parameters below are bound by name and not placed
        ' into SQL text.
        cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD_BY_ID", CommandType.StoredProcedure)

        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PD_ID", _pd_id)
        End With

        result = BCCAS.Security.Sql.ExecuteQuery(cmd)

        ' OrElse stops evaluation when the status is not Success, so result.DT is only read after
        ' a successful query.
        If result.Status <> BCCAS.Security.ExecuteCommandStatus.Success _
        OrElse result.DT.Rows.Count = 0 Then
            BCCAS.Message.Error("Ошибка чтения информации подтверждающего документа.", result.Error, _
                          Text)
            Exit Sub
        End If

        With result.DT
            ' The procedure returned at least one row; an empty result is reported by the error
            ' message above.
            dr = .Rows(0)

            cmbPRIZ_138.SelectedIndex = dr.Item("PRIZ_138")
            ' A null PS_ID, DOG_ID or DOG_NPP becomes 0. The branch below treats 0 as "not
            ' linked", so a null never reaches SetPS or Read_DOGOVOR.
            gCurID_PS_ID_Saved = _
                If(Not IsDBNull(dr.Item("PS_ID")), CInt(dr.Item("PS_ID")), 0)
            _dog_id = If(Not IsDBNull(dr.Item("DOG_ID")), CInt(dr.Item("DOG_ID")), 0)
            _dog_npp = If(Not IsDBNull(dr.Item("DOG_NPP")), CInt(dr.Item("DOG_NPP")), 0)

            ' ==================================================================== 
            ' -- Если просмотр/корректировка была произведена по ПС/Договору а 
            ' не по подтверждающему документу 
            ' ====================================================================

            If gCurID_PS_ID_Saved > 0 Then
                ' A linked PS takes priority: when PS_ID is positive, the contract fields are read
                ' but Read_DOGOVOR is not called.
                SetPS(gCurID_PS_ID_Saved)
            ElseIf (_dog_id > 0 And _dog_npp > 0) Then
                ' The contract branch needs both DOG_ID and DOG_NPP to be positive; if either is
                ' 0, neither loader runs. It first clears the saved PS and the PS selection so the
                ' form does not show a PS alongside the contract.
                gCurID_PS_ID_Saved = 0
                cmbPS.SelectedIndex = -1
                Read_DOGOVOR(_dog_id, _dog_npp)
            End If

            If IsDBNull(dr.Item("SPR_ID")) Then
                ' A null SPR_ID clears the selection but leaves SaveNumberSpravki holding whatever
                ' it had before.
                cmbNumberSpravki.SelectedIndex = -1
            Else
                ' FindString matches by prefix without regard to case and picks the first item
                ' that starts with the text. For example, SPR_ID 12 selects "123" if that item
                ' comes before "12"; no match gives -1.
                cmbNumberSpravki.SelectedIndex = _
                    cmbNumberSpravki.FindString(dr.Item("SPR_ID").ToString)
                ' SaveNumberSpravki is updated only when an item was actually selected; when
                ' nothing matches, the text is blank and the old value stays.
                If cmbNumberSpravki.Text.Trim.Length > 0 Then
                    SaveNumberSpravki = cmbNumberSpravki.Text.Trim
                End If
            End If

            ' ToString on a DBNull column gives an empty string, so null text columns clear their
            ' boxes.
            tbNPP.Text = dr.Item("NPP").ToString
            ' Dates are shown as two-digit day and month with a four-digit year, separated by
            ' dots; a null date gives an empty box.
            tbD_DOC.Text = _
                If(Not IsDBNull(dr.Item("D_DOC")), _
                    Format(dr.Item("D_DOC"), "dd.MM.yyyy"), "")

            tbLAST_D_LOAD_GTD.Text = _
                If(Not IsDBNull(dr.Item("LAST_D_LOAD_GTD")), _
                    Format(dr.Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy"), "")

            ' The KODD list is refilled before searching it; otherwise FindString on an empty or
            ' stale list would return -1.
            FillCmbKODD()
            cmbKODD.SelectedIndex = cmbKODD.FindString(dr.Item("KODD").ToString)
            tbN_GTD.Text = dr.Item("N_GTD").ToString
            ' Currency and type codes use FindStringExact, so a code only selects the item whose
            ' whole text equals it, not one that merely starts with it.
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(dr.Item("VALP").ToString)
            tbSUMP.Text = dr.Item("SUMP").ToString
            tbSUMK.Text = dr.Item("SUMK").ToString
            ' Flag checkboxes are checked for any non-null value, including 0 or an empty string;
            ' only a DB null leaves them cleared.
            chkKOR.Checked = Not IsDBNull(dr.Item("KOR"))
            tbN_KOR.Text = dr.Item("N_KOR").ToString
            tbD_SPR_PREV.Text = _
                If(Not IsDBNull(dr.Item("D_SPR_PREV")), _
                    Format(dr.Item("D_SPR_PREV"), "dd.MM.yyyy"), "")

            chkPR_NOT_CALC.Checked = Not IsDBNull(dr.Item("PR_NOT_CALC"))

            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(dr.Item("VALK").ToString)
            cmbTYPE.SelectedIndex = _
                If(Not IsDBNull(dr.Item("TYPE")), _
                    cmbTYPE.FindStringExact(dr.Item("TYPE").ToString), -1)

            tbPrim.Text = dr.Item("PRIM").ToString

            ' A direction is kept only when the selected KODD text, trimmed, is exactly 01, 02, 04
            ' or 14. For any other code the direction is cleared even if the row has one.
            If cmbKODD.Text.Trim = "01" Or cmbKODD.Text.Trim = "02" _
            Or cmbKODD.Text.Trim = "04" Or cmbKODD.Text.Trim = "14" Then
                If Not IsDBNull(dr.Item("DIRECTION")) Then
                    cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(dr.Item("DIRECTION").ToString)
                Else
                    cmbDIRECTION.SelectedIndex = -1
                End If
            Else
                cmbDIRECTION.SelectedIndex = -1
            End If

            tbD_PRED_BANK.Text = _
                If(Not IsDBNull(dr.Item("D_PRED_BANK")), _
                    Format(dr.Item("D_PRED_BANK"), "dd.MM.yyyy"), "")

            tbSPR_ID_SELNEZO.Text = dr.Item("SPR_ID_SELNEZO").ToString
            tbNPP_SELNEZO.Text = dr.Item("NPP_SELNEZO").ToString
            ' Load and authorisation times add hours and minutes on a 24-hour clock, unlike the
            ' date-only fields.
            tbD_LOAD.Text = _
                If(Not IsDBNull(dr.Item("D_LOAD")), _
                    Format(dr.Item("D_LOAD"), "dd.MM.yyyy HH:mm"), "")

            tbD_AUTHORISE.Text = _
                If(Not IsDBNull(dr.Item("D_AUTHORISE")), _
                    Format(dr.Item("D_AUTHORISE"), "dd.MM.yyyy HH:mm"), "")

            tbU_ISB_ID.Text = dr.Item("U_ISB_ID").ToString
            tbUNI_ID.Text = dr.Item("UNI_ID").ToString
            cmbTYPES_CONFIRM.SelectedIndex = _
                If(Not IsDBNull(dr.Item("TYPE_DR_PS")), _
                    cmbTYPES_CONFIRM.FindString(dr.Item("TYPE_DR_PS").ToString), -1)

            ' The control's Text is assigned directly instead of searching its items, so the
            ' stored value is assigned even when it matches no list entry.
            cmbKONTR_SROK.Text = dr.Item("KONTR_SROK").ToString

            tbD_ACCEPT.Text = _
                If(Not IsDBNull(dr.Item("D_ACCEPT")), _
                    Format(dr.Item("D_ACCEPT"), "dd.MM.yyyy"), "")

            tbSUMP_OZHID.Text = dr.Item("SUMP_OZHID").ToString
            tbSUMK_OZHID.Text = dr.Item("SUMK_OZHID").ToString

            tbD_IZM_FOR_KOR.Text = _
                If(Not IsDBNull(dr.Item("D_IZM_FOR_KOR")), _
                    Format(dr.Item("D_IZM_FOR_KOR"), "dd.MM.yyyy"), "")

            ' The correction date is editable only when a PRIZ_138 item other than the first is
            ' selected and the correction flag is checked; in every other case it is disabled.
            If (cmbPRIZ_138.SelectedIndex > 0 And chkKOR.Checked = True) Then
                tbD_IZM_FOR_KOR.Enabled = True
            Else
                tbD_IZM_FOR_KOR.Enabled = False
            End If

            tbD_OZHID.Text = _
                If(Not IsDBNull(dr.Item("D_OZHID")), _
                    Format(dr.Item("D_OZHID"), "dd.MM.yyyy"), "")

            cmbKODS.SelectedIndex = _
                If(Not IsDBNull(dr.Item("KODS")), _
                    cmbKODS.FindStringExact(dr.Item("KODS").ToString), -1)

            cmbPRIZ_POST.SelectedIndex = _
                If(Not IsDBNull(dr.Item("PRIZ_POST")), _
                    cmbPRIZ_POST.FindString(dr.Item("PRIZ_POST").ToString), -1)

            chkPR_NOT_SALDO.Checked = Not IsDBNull(dr.Item("PR_NOT_SALDO"))
            tbPR_N_RAZDEL_VBK.Text = dr.Item("PR_N_RAZDEL_VBK").ToString
            chkKOR_GTD.Checked = Not IsDBNull(dr.Item("KOR_GTD"))
            tbN_KOR_GTD.Text = dr.Item("N_KOR_GTD").ToString
            chkPR_911.Checked = Not IsDBNull(dr.Item("PR_911"))
            chkPR_134.Checked = Not IsDBNull(dr.Item("PR_134"))
            tbPRIM_VBK_GR12.Text = dr.Item("PRIM_VBK_GR12").ToString

            ' Any non-blank PRIM_VBK_GR12 triggers SetDTFieldsReadOnly; a blank value does not
            ' reverse an earlier call.
            If tbPRIM_VBK_GR12.Text.Trim.Length > 0 Then
                SetDTFieldsReadOnly()
            End If

            ' Null GTD_ID or STAT_ID become empty strings here. The button below is enabled when
            ' either identifier is non-empty.
            SPR_CONFIRM_GTD_ID = .Rows(0)("GTD_ID").ToString
            SPR_CONFIRM_STAT_ID = .Rows(0)("STAT_ID").ToString
            btnShowGTD.Enabled = If(SPR_CONFIRM_GTD_ID.Length > 0 Or _
                                     SPR_CONFIRM_STAT_ID.Length > 0, True, False)

            ' (Подтверждение ввоза)

            tbD_VVOZ_TOV.Text = _
                If(Not IsDBNull(dr("D_VVOZ_TOV")), _
                    Format(dr("D_VVOZ_TOV"), "dd.MM.yyyy"), "")

            ' (Подтверждение уплаты таможенных пошлин, 
            ' налогов, штрафов, процентов)

            tbD_PRED_TAX.Text = _
                If(Not IsDBNull(dr("D_PRED_TAX")), _
                    Format(dr("D_PRED_TAX"), "dd.MM.yyyy"), "")

            tbD_TAX.Text = _
                If(Not IsDBNull(dr("D_TAX")), _
                    Format(dr("D_TAX"), "dd.MM.yyyy"), "")

            ' (Подтверждение наличии статуса налогоплательщика,
            ' являющегося участником свободной экономической зоны)

            tbD_PRED_STAT.Text = _
                If(Not IsDBNull(dr("D_PRED_STAT")), _
                    Format(dr("D_PRED_STAT"), "dd.MM.yyyy"), "")

            ' (Подтверждение наличии у участка СЭЗ разрешения
            ' на проведение выставок, международных (общих) ярмарок)

            chkPR_PDT.Checked = Not IsDBNull(dr("PR_PDT"))

            ' (Подтверждение переработки товаров)

            chkPR_PERERAB.Checked = Not IsDBNull(dr("PR_PERERAB"))

            ' Any non-empty PR_CLOSE sets PrReadOnly. This method never sets it back to False, so
            ' a previously closed state stays.
            If dr("PR_CLOSE").ToString.Length > 0 Then PrReadOnly = True

            tbSPR_GUID.Text = dr.Item("SPR_GUID").ToString
            tbPRIM_VBK.Text = dr.Item("PRIM_VBK").ToString
            tbVEKSEL.Text = dr.Item("VEKSEL").ToString
            chkPR_PROC_PLAT.Checked = Not IsDBNull(dr.Item("PR_PROC_PLAT"))
            chkPR_NEVOZVR.Checked = Not IsDBNull(dr.Item("PR_NEVOZVR"))

            ' Known codes are shown with their description; any other value, including an empty
            ' one from a null, is shown as it is.
            Select Case dr.Item("PR_DU").ToString
                Case "0"
                    tbPR_DU.Text = "0 - без особенностей"
                Case "1"
                    tbPR_DU.Text = "1 - помещение товаров под таможенную процедуру свободной таможенной зоны или закрытие процедуры свободной таможенной зоны"
                Case Else
                    tbPR_DU.Text = dr.Item("PR_DU").ToString
            End Select

            ' The comparison is on the exact string, so "00" and "01" match but "0" or "1" fall
            ' through to the raw value.
            Select Case dr.Item("PR1_DU").ToString
                Case "00"
                    tbPR1_DU.Text = "00 – без завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
                Case "01"
                    tbPR1_DU.Text = "01 – завышение стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
                Case Else
                    tbPR1_DU.Text = dr.Item("PR1_DU").ToString
            End Select

            ' Only the four listed two-character codes get descriptions; any other code is shown
            ' unchanged.
            Select Case dr.Item("PR_265FZ").ToString
                Case "00"
                    tbPR_265FZ.Text = "00 – в ДТ отсутствуют информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ"
                Case "01"
                    tbPR_265FZ.Text = "01 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 ч.4 ст.2 265-ФЗ"
                Case "02"
                    tbPR_265FZ.Text = "02 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.2 ч.4 ст.2 265-ФЗ"
                Case "12"
                    tbPR_265FZ.Text = "12 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ"
                Case Else
                    tbPR_265FZ.Text = dr.Item("PR_265FZ").ToString
            End Select

            tbSUM1_265FZ.Text = dr.Item("SUM1_265FZ").ToString
            tbSUM1_N_265FZ.Text = dr.Item("SUM1_N_265FZ").ToString
            tbSUM2_265FZ.Text = dr.Item("SUM2_265FZ").ToString
            tbSUM2_N_265FZ.Text = dr.Item("SUM2_N_265FZ").ToString

            tbFTS_LETTER_NUMBER.Text = dr.Item("FTS_LETTER_NUMBER").ToString
            tbFTS_LETTER_DATE.Text = _
                If(Not IsDBNull(dr.Item("FTS_LETTER_DATE")), _
                    Format(dr.Item("FTS_LETTER_DATE"), "dd.MM.yyyy"), "")

            ' The letter flag is derived, not read: it is checked when either the letter number or
            ' the letter date is non-empty.
            chkPR_FTS_LETTER.Checked = If(tbFTS_LETTER_NUMBER.Text.Length > 0 Or tbFTS_LETTER_DATE.Text.Length > 0, True, False)

            ' Called after every field above has been filled from the row, so whatever it reads
            ' from the form reflects this document.
            Call MakePrimVBK()

            ' A null third party sets SelectedValue to -1. Otherwise DirectCast needs the column
            ' to arrive as a boxed Integer, since DirectCast does no numeric conversion.
            If IsDBNull(dr.Item("THIRD_PARTY_ID")) Then
                cmbTHIRD_PARTY.SelectedValue = -1
            Else
                cmbTHIRD_PARTY.SelectedValue = DirectCast(dr.Item("THIRD_PARTY_ID"), Integer)
            End If

        End With

    End Sub

    ''' <summary>
    ''' For each row of DS_VIOLATIONS.Tables(0) accepted by VK.IsSelectViolation, it runs
    ''' VIOLATIONS_INSERT for this resident. The row's SPR_TYPE decides whether it is linked to the
    ''' PS or the PD. On return code 40, 10 or 130 it shows the message and stops; rows already
    ''' inserted stay inserted. Any other code moves on to the next row.
    ''' </summary>
    Private Sub ViolationAdd(ByVal PD_ID As String, ByVal PS_ID As String)
        ' Примечание: в данном методе необходимо убедиться в том, что код нарушения,
        '             внесенный локально есть и в общем справочник 
        '             VIOLATION_TYPES. Если этого поля не существует в 
        '             общем справочнике, то эта запись должна быть выведена
        '             на экран и больше не должен существовать вызов данной
        '             записи в VIOLATIONS.

        '             Данное действие (ViolationAdd) необходимо осуществлять
        '             до записи основной информации о подтверждающем 
        '             документе в основную структуру БД. То есть информация
        '             с которой осуществляется работа в данный момент
        '             (найденная в таблице SPR_CONFIRM)
    
        Dim DS As New DataSet
        Dim DA As SqlClient.SqlDataAdapter
        Dim Rez As Integer

        ' Used as the caption of every message this method shows.
        Dim Title As String = "Добавление нарушения в текущий отчетный период"

        Dim i As Int16
        ' Both identifiers are reassigned in each branch on every pass, so a value from one row
        ' never carries over to the next.
        Dim swPS_ID As Object = DBNull.Value
        Dim swPD_ID As Object = DBNull.Value

        Try
            For i = 0 To (DS_VIOLATIONS.Tables(0).Rows.Count - 1)
                ' The act number and clause are trimmed and uppercased before the check, so stray
                ' spaces or letter case in the stored values do not affect it.
                If VK.IsSelectViolation( _
                        DS_VIOLATIONS.Tables(0).Rows(i)("N_ACCEPT_AKT").ToString.Trim.ToUpper, _
                        DS_VIOLATIONS.Tables(0).Rows(i)("N_PUNKT").ToString.Trim.ToUpper, Me) Then
                    Dim swD_KONTR As Object = DBNull.Value
                    If IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i)("D_KONTR")) Then
                        swD_KONTR = DBNull.Value
                    Else
                        ' Only the date part is sent; any time of day on D_KONTR is dropped.
                        swD_KONTR = CDate(DS_VIOLATIONS.Tables(0).Rows(i)("D_KONTR")).Date
                    End If

                    ' The comparison is exact and case-sensitive: only "PS" links to the PS. Any
                    ' other value, including "ps" or an empty string, links to the PD.
                    If DS_VIOLATIONS.Tables(0).Rows(i)("SPR_TYPE").ToString = "PS" Then
                        swPD_ID = DBNull.Value
                        ' An empty, Nothing or "NULL" identifier (trimmed, any case) is sent as DB
                        ' null. For example, " null " gives DBNull, while "17" is passed through
                        ' as a string.
                        swPS_ID = If(String.IsNullOrEmpty(PS_ID) OrElse PS_ID.Trim.ToUpper = "NULL", DBNull.Value, CObj(PS_ID))
                    Else
                        swPS_ID = DBNull.Value
                        swPD_ID = If(String.IsNullOrEmpty(PD_ID) OrElse PD_ID.Trim.ToUpper = "NULL", DBNull.Value, CObj(PD_ID))
                    End If

                    ' VIOLATION_ID, VIOLATION_NPP and RC are passed as the literal 0. The outcome
                    ' is read from an RC column in the first returned result set, so the call must
                    ' return such a set or the read below throws into the Catch.
                    DA = New SqlClient.SqlDataAdapter( _
                               "EXECUTE VIOLATIONS_INSERT @BANK_ID = @BANK_ID, " & _
                               " @UID                 = @UID, " & _
                               " @YEAR                = @YEAR, " & _
                               " @MONTH               = @MONTH, " & _
                               " @DECADE              = @DECADE, " & _
                               " @RESIDENT_ID         = @RESIDENT_ID, " & _
                               " @VIOLATION_ID_ORIGINAL   = @VIOLATION_ID_ORIGINAL, " & _
                               " @VIOLATION_TYPE      = @VIOLATION_TYPE, " & _
                               " @DATE_VIOLATION      = @DATE_VIOLATION, " & _
                               " @DATE_DEF_VIOLATION  = @DATE_DEF_VIOLATION, " & _
                               " @N_KONTR             = @N_KONTR, " & _
                               " @D_KONTR             = @D_KONTR, " & _
                               " @KOD_VAL             = @KOD_VAL, " & _
                               " @SUM_VIOLATION       = @SUM_VIOLATION, " & _
                               " @SPR_TYPE            = @SPR_TYPE, " & _
                               " @PD_ID               = @PD_ID, " & _
                               " @PS_ID               = @PS_ID, " & _
                               " @SPR_D_CHECK         = @SPR_D_CHECK, " & _
                               " @SPR_COUNT_DIFF      = @SPR_COUNT_DIFF, " & _
                               " @VIOLATION_ID        = 0, " & _
                               " @VIOLATION_NPP       = 0, " & _
                               " @RC                  = 0", Common.gConString)
                    With DA.SelectCommand.Parameters
                        .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                        .AddWithValue("@UID", BCCAS.Current.User.UID)
                        .AddWithValue("@YEAR", DS_VIOLATIONS.Tables(0).Rows(i)("YEAR"))
                        .AddWithValue("@MONTH", DS_VIOLATIONS.Tables(0).Rows(i)("MONTH"))
                        .AddWithValue("@DECADE", DS_VIOLATIONS.Tables(0).Rows(i)("DECADE"))
                        .AddWithValue("@RESIDENT_ID", _resident_id)
                        .AddWithValue("@VIOLATION_ID_ORIGINAL", DS_VIOLATIONS.Tables(0).Rows(i)("VIOLATION_ID"))
                        .AddWithValue("@VIOLATION_TYPE", DS_VIOLATIONS.Tables(0).Rows(i)("VIOLATION_TYPE"))
                        .AddWithValue("@DATE_VIOLATION", If(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i)("DATE_VIOLATION")), DBNull.Value, CObj(CDate(DS_VIOLATIONS.Tables(0).Rows(i)("DATE_VIOLATION")).Date)))
                        ' The detection date comes from Common.gBaseDate, truncated to a date, and
                        ' not from the violation row.
                        .AddWithValue("@DATE_DEF_VIOLATION", CDate(Common.gBaseDate).Date)
                        .AddWithValue("@N_KONTR", If(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i)("N_KONTR")), DBNull.Value, CObj(DS_VIOLATIONS.Tables(0).Rows(i)("N_KONTR").ToString)))
                        .AddWithValue("@D_KONTR", swD_KONTR)
                        .AddWithValue("@KOD_VAL", If(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i)("KOD_VAL")), DBNull.Value, CObj(DS_VIOLATIONS.Tables(0).Rows(i)("KOD_VAL").ToString)))
                        .AddWithValue("@SUM_VIOLATION", DS_VIOLATIONS.Tables(0).Rows(i)("SUM_VIOLATION"))
                        .AddWithValue("@SPR_TYPE", DS_VIOLATIONS.Tables(0).Rows(i)("SPR_TYPE").ToString)
                        .AddWithValue("@PD_ID", swPD_ID)
                        .AddWithValue("@PS_ID", swPS_ID)
                        .AddWithValue("@SPR_D_CHECK", If(IsDBNull(DS_VIOLATIONS.Tables(0).Rows(i)("SPR_D_CHECK")), DBNull.Value, CObj(CDate(DS_VIOLATIONS.Tables(0).Rows(i)("SPR_D_CHECK")).Date)))
                        .AddWithValue("@SPR_COUNT_DIFF", DS_VIOLATIONS.Tables(0).Rows(i)("SPR_COUNT_DIFF"))
                    End With
                    DA.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    ' Clearing before each Fill keeps one result row in Tables(0). Without it,
                    ' rows from earlier passes would build up and Rows(0) would keep returning the
                    ' first call's code.
                    DS.Clear()
                    DA.Fill(DS)
                    Rez = DS.Tables(0).Rows(0)("RC")
                    ' Exit Sub skips the remaining rows; the Finally block still runs.
                    Select Case Rez
                        Case 40
                            Common.MsgError("Код валюты отсутствует в справочнике.", Title)
                            Exit Sub
                        Case 10
                            Common.MsgError("Ошибка при добавлении записи.", Title)
                            Exit Sub
                        Case 130
                            Common.MsgError("Дублирование информации." & Chr(13) & Chr(10) & _
                                            "Для данного нарушения - уже есть запись с такой же нормой нормативного правового акта.", Title)
                            Exit Sub
                    End Select
                End If
            Next i
        Catch ex As Exception
            ' An exception also ends the loop. ex.ToString puts the exception type, message and
            ' stack trace into the dialog.
            Common.MsgError("Ошибка при добавлении нарушения в таблицу VIOLATION." & Chr(13) & Chr(10) & ex.ToString, Title)
        Finally
            ' Runs on every exit path: normal completion, each Exit Sub above, and after the
            ' Catch.
            Common.gConString.Close()
        End Try
    End Sub

#End Region ' Private methods

#Region " EVENT PROCEDURES "

#End Region ' EVENT PROCEDURES

End Class
