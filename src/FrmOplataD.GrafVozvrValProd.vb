' Saves the repatriation schedule grid to the database and edits it and the goods-declaration grid
' through modal dialogs. It also fills read-only detail fields when the partner, bank, third-party
' or account selection changes, and shows the mandatory-sale amount. Schedule rows stay in
' gridGrafVozvr until SaveGrafVozvr writes them all in one transaction. Declaration rows are
' re-read from the database with FillDT after each dialog closes and after RemoveDT deletes one.
' Input fields filter typed text on TextChanged, reformat or reject it on Validating, and move
' focus on Enter. DefSumValProd reruns whenever the percent or sale sum passes validation.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Convert
Imports BCCAS.Output
Imports ClosedXML.Excel
Imports System.Runtime.InteropServices.Marshal
Imports BCCAS.Message


Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes the stored schedule match the grid inside one transaction on gConString. In edit mode
    ''' the delete procedure runs first, then the insert procedure runs once per grid row. A nonzero
    ''' status from either procedure raises an exception, so the catch rolls back, shows the error
    ''' and returns False. True means every row was committed.
    ''' </summary>
    Private Function SaveGrafVozvr() As Boolean
        Dim strERR_MSG As String = ""
        Dim cmdGrafVozvr As New SqlCommand
        cmdGrafVozvr.Connection = gConString
        cmdGrafVozvr.CommandType = CommandType.StoredProcedure

        'Возвращаемое процедурой значение
        Dim prmRtrnValue As New SqlParameter("RC", SqlDbType.Int)
        ' The same return-value parameter object is re-added after each Parameters.Clear, so each
        ' delete and insert call carries the procedure's return code.
        prmRtrnValue.Direction = ParameterDirection.ReturnValue

        Try
            cmdGrafVozvr.Connection.Open()
            ' The transaction must be assigned to the command before any ExecuteNonQuery.
            ' SqlClient rejects a command on a connection with a pending transaction unless the
            ' command carries that transaction.
            cmdGrafVozvr.Transaction = cmdGrafVozvr.Connection.BeginTransaction()

            'Удаление старых строк
            If _userOperation = Action.Edit Then
                ' Edit mode only: the existing rows for this bank, resident and payment are
                ' deleted, so the inserts below form the whole schedule instead of adding to it.
                cmdGrafVozvr.CommandText = "OPLATA_GRAF_VOZVR_DELETE"
                With cmdGrafVozvr.Parameters
                    .Clear()
                    .AddWithValue("@BANK_ID", Current.Bank.ID)
                    .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@OPL_ID", _opl_id)
                    .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

                    'Возвращаемое процедурой значение
                    .Add(prmRtrnValue)
                End With

                cmdGrafVozvr.ExecuteNonQuery()
                ' A nonzero code means the procedure refused. Its @ERR_MSG text, when not empty,
                ' is appended to the exception message after a blank line.
                Dim Ret_Val As Integer = cmdGrafVozvr.Parameters("RC").Value
                If Ret_Val <> 0 Then
                    strERR_MSG = cmdGrafVozvr.Parameters("@ERR_MSG").Value.ToString
                    Throw New Exception("Ошибка при удалении информации графика репатриации." & If(strERR_MSG.Length > 0, vbNewLine & vbNewLine & strERR_MSG, ""))
                End If
            End If
            ' Rows are inserted in grid order. An empty grid in edit mode leaves only the delete,
            ' which is still committed.
            For Each rwVozvr As DataGridViewRow In gridGrafVozvr.Rows
                cmdGrafVozvr.CommandText = "OPLATA_GRAF_VOZVR_INSERT"

                With cmdGrafVozvr.Parameters
                    .Clear()
                    .AddWithValue("@BANK_ID", Current.Bank.ID)
                    .AddWithValue("@RESIDENT_ID", _resident_id)
                    .AddWithValue("@OPL_ID", _opl_id)
                    ' Every cell is read through FormattedValue, so values arrive as displayed
                    ' text and are converted here. A blank text is sent as DBNull rather than as
                    ' an empty string or zero.
                    .AddWithValue("@VALK", rwVozvr.Cells("GRAF_VALK").FormattedValue)
                    ' Dates are parsed with the fixed dd.MM.yyyy pattern, the same format the grid
                    ' shows.
                    .AddWithValue("@D_VOZV", If(rwVozvr.Cells("D_VOZV").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(rwVozvr.Cells("D_VOZV").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    ' CDbl parses the displayed sum with the current culture. Text that won't
                    ' parse throws, which rolls back the whole save, the earlier delete included.
                    .AddWithValue("@SUM_VOZV", If(rwVozvr.Cells("SUM_VOZV").FormattedValue.ToString.Length > 0, CDbl(rwVozvr.Cells("SUM_VOZV").FormattedValue), DBNull.Value))

                    .AddWithValue("@D_PROC", If(rwVozvr.Cells("D_PROC").FormattedValue.ToString.Length > 0, BCCAS.Convert.Date.FromString(rwVozvr.Cells("D_PROC").FormattedValue, "dd.MM.yyyy"), DBNull.Value))
                    .AddWithValue("@SUM_PROC", If(rwVozvr.Cells("SUM_PROC").FormattedValue.ToString.Length > 0, CDbl(rwVozvr.Cells("SUM_PROC").FormattedValue), DBNull.Value))
                    .AddWithValue("@OS_USL", If(rwVozvr.Cells("OS_USL").FormattedValue.ToString.Length > 0, rwVozvr.Cells("OS_USL").FormattedValue, DBNull.Value))
                    ' Row identifiers are passed through when present and sent as NULL when blank.
                    .AddWithValue("@UNI_ID", If(rwVozvr.Cells("GRAF_UNI_ID").FormattedValue.ToString.Length > 0, rwVozvr.Cells("GRAF_UNI_ID").FormattedValue, DBNull.Value))
                    .AddWithValue("@MIGRATE_SURROGAT", If(rwVozvr.Cells("GRAF_MIGRATE_SURROGAT").FormattedValue.ToString.Length > 0, rwVozvr.Cells("GRAF_MIGRATE_SURROGAT").FormattedValue, DBNull.Value))
                    ' @RC and @GRAF_ID are declared as outputs, but only the status and @ERR_MSG
                    ' are read after the call. The new @GRAF_ID is not copied back into the grid.
                    .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Add("@GRAF_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

                    'Возвращаемое процедурой значение
                    .Add(prmRtrnValue)
                End With

                cmdGrafVozvr.ExecuteNonQuery()
                Dim Ret_Val As Integer = cmdGrafVozvr.Parameters("RC").Value
                ' The first failing row stops the loop, and the rollback in the catch undoes the
                ' rows already inserted.
                If Ret_Val <> 0 Then
                    strERR_MSG = cmdGrafVozvr.Parameters("@ERR_MSG").Value.ToString
                    Throw New Exception("Ошибка при добавлении информации о возврате основного долга и процентных платежей." & If(strERR_MSG.Length > 0, vbNewLine & vbNewLine & strERR_MSG, ""))
                End If
            Next

            ' The commit is reached only after every row has succeeded.
            cmdGrafVozvr.Transaction.Commit()

            Return True
        Catch ex As Exception
            ' Transaction is Nothing when Open or BeginTransaction failed, so there is nothing to
            ' roll back in that case.
            If cmdGrafVozvr.Transaction IsNot Nothing Then
                cmdGrafVozvr.Transaction.Rollback()
            End If

            Message.Error("Не удалось сохранить информацию о графике репатриации.", ex, Me.Text)
            Return False
        Finally
            ' The connection is closed on every path, so callers get it back closed.
            cmdGrafVozvr.Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens the schedule dialog in edit mode for the current row, passing it the grid and the
    ''' payment currency text. This handler saves nothing itself; SaveGrafVozvr writes the grid
    ''' rows.
    ''' </summary>
    Private Sub gridGrafVozvr_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridGrafVozvr.CellDoubleClick
        If gridGrafVozvr.CurrentRow IsNot Nothing Then
            Dim frmTmp As New FrmUK_GrafVozvr(Action.Edit, gridGrafVozvr, cmbVALK.Text, True)
            frmTmp.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Add always stays enabled, while Edit and Remove need a current row. For example, once the
    ''' last row is removed both are disabled again.
    ''' </summary>
    Private Sub gridGrafVozvr_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridGrafVozvr.CurrentCellChanged
        btnGrafAdd.Enabled = True
        btnGrafEdit.Enabled = False
        btnGrafRemove.Enabled = False
        If gridGrafVozvr.CurrentRow IsNot Nothing AndAlso gridGrafVozvr.RowCount > 0 Then
            btnGrafEdit.Enabled = True
            btnGrafRemove.Enabled = True
        End If
    End Sub

    Private Sub btnGrafAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGrafAdd.Click
        ' Only adding is gated by IsEnabledGrafVozvr. When it returns False, the message lists the
        ' conditions for filling the schedule and no dialog opens.
        If IsEnabledGrafVozvr() = False Then
            Information("График репатриации заполняется для платежей:" & vbNewLine & "  - Клиента Банка физического лица резидента;" & vbNewLine & "  - не по УК;" & vbNewLine & "  - 40-ой группы с признаком 2, 9 или 0.", Me.Text)
            Exit Sub
        End If

        Dim frmTmp As New FrmUK_GrafVozvr(Action.Insert, gridGrafVozvr, cmbVALK.Text, True)
        frmTmp.ShowDialog()
    End Sub

    Private Sub btnGrafEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGrafEdit.Click
        If gridGrafVozvr.CurrentRow IsNot Nothing Then
            Dim frmTmp As New FrmUK_GrafVozvr(Action.Edit, gridGrafVozvr, cmbVALK.Text, True)
            frmTmp.ShowDialog()
        End If
    End Sub

    Private Sub btnGrafRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGrafRemove.Click
        ' Any answer except No removes the row. The removal affects only the grid until the next
        ' SaveGrafVozvr.
        If gridGrafVozvr.CurrentRow IsNot Nothing AndAlso Question("Удалить информацию о платеже?") <> Windows.Forms.DialogResult.No Then
            gridGrafVozvr.RemoveCurrentRow()
        End If
    End Sub

    Private Sub btnPRIZ_REASON_KOR_info_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPRIZ_REASON_KOR_info.Click
        Information("Указание причины коррекировки позволяет выявлять нарушения валютного законодательства:" & vbNewLine & "- 181-И пункт 2.20 при изменении кода ВО;" & vbNewLine & "- 181-И пункт 2.24 при изменении ожидаемого срока;" & vbNewLine & "- 181-И пункт 2.20 и пункт 2.24 при одновременном изменении кода ВО и ожидаемого срока.", "Правило заполнения реквизита формы")
    End Sub

    Private Sub cmbListInPartner_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbListInPartner.SelectedValueChanged
        ' No selection or the -1 placeholder clears the partner's tax number, country code and
        ' country name.
        If cmbListInPartner.SelectedValue Is Nothing Or cmbListInPartner.SelectedValue = -1 Then
            tbIN_PART_INN.Text = ""
            tbKODS_IN_PART.Text = ""
            tbNameSTR_IN_PART.Text = ""
        Else
            ' The details come from the INN and KODS columns of the selected DataRowView.
            tbIN_PART_INN.Text = CType(cmbListInPartner.SelectedItem, DataRowView)("INN").ToString
            tbKODS_IN_PART.Text = CType(cmbListInPartner.SelectedItem, DataRowView)("KODS").ToString
            ' The lookup is given the name text box's Text, and a nonzero result clears that box.
            If VK.OKSMT_GetName(CType(cmbListInPartner.SelectedItem, DataRowView)("KODS").ToString, tbNameSTR_IN_PART.Text, False) <> 0 Then
                tbNameSTR_IN_PART.Text = ""
            End If
        End If
        ' The partner's bank list is refilled with -1 after every partner change. The find button
        ' is enabled only when that list holds more than one item.
        FillTabIn_Partner_Bank(-1)

        If cmbIN_PART_BANK.Items.Count > 1 Then
            btnFindInPartBank.Enabled = True
        Else
            btnFindInPartBank.Enabled = False
        End If
    End Sub

    Private Sub cmbIN_PART_BANKS_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIN_PART_BANK.SelectedValueChanged
        ' If(SelectedValue, -1) treats no selection as -1. Either case clears the bank codes and
        ' unlocks the country combos so the country can be chosen by hand.
        If If(cmbIN_PART_BANK.SelectedValue, -1) = -1 Then
            tbBIK.Text = ""
            tbSWIFT.Text = ""
            tbHP.Text = ""
            cmbKODS.Enabled = True
            cmbKODS_Name.Enabled = True
        Else
            tbBIK.Text = CType(cmbIN_PART_BANK.SelectedItem, DataRowView)("BIK").ToString
            tbSWIFT.Text = CType(cmbIN_PART_BANK.SelectedItem, DataRowView)("SWIFT").ToString
            tbHP.Text = CType(cmbIN_PART_BANK.SelectedItem, DataRowView)("HP").ToString
            ' A chosen bank sets the country from its KODS column and locks both country combos,
            ' so they can't disagree with the bank.
            cmbKODS.Text = CType(cmbIN_PART_BANK.SelectedItem, DataRowView)("KODS").ToString
            cmbKODS.Enabled = False
            cmbKODS_Name.Enabled = False
        End If
    End Sub

    Private Sub cmbTHIRD_PARTY_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTHIRD_PARTY.SelectedValueChanged
        ' No selection or -1 clears the third party's country code, country name and tax number.
        ' Otherwise they are copied from the selected row.
        If If(cmbTHIRD_PARTY.SelectedValue, -1) = -1 Then
            tbTHIRD_PARTY_KODS.Text = ""
            tbTHIRD_PARTY_KODS_NAME.Text = ""
            tbTHIRD_PARTY_INN.Text = ""
        Else
            tbTHIRD_PARTY_KODS.Text = CType(cmbTHIRD_PARTY.SelectedItem, DataRowView)("KODS").ToString
            tbTHIRD_PARTY_KODS_NAME.Text = CType(cmbTHIRD_PARTY.SelectedItem, DataRowView)("KODS_NAME").ToString
            tbTHIRD_PARTY_INN.Text = CType(cmbTHIRD_PARTY.SelectedItem, DataRowView)("INN").ToString
        End If
    End Sub

    Private Sub cmbNumSchet_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumSchet.SelectedValueChanged
        ' No account selected clears the currency and account-type fields. Otherwise KODV and
        ' NAME_TYPE are copied from the selected row.
        If If(cmbNumSchet.SelectedValue, -1) = -1 Then
            tbVALWSchet.Text = ""
            tbTypeSchet.Text = ""
        Else
            tbVALWSchet.Text = CType(cmbNumSchet.SelectedItem, DataRowView)("KODV").ToString
            tbTypeSchet.Text = CType(cmbNumSchet.SelectedItem, DataRowView)("NAME_TYPE").ToString
        End If

        ' Each account change re-evaluates whether tbD_SPR_DR_BANK may be edited.
        tbD_SPR_DR_BANK.Enabled = D_SPR_DR_BANK_ENABLED()
    End Sub

    ''' <summary>
    ''' Enables cmbTYPE_99010 only for operation code 99010, and only when one character is 5 or 6.
    ''' That character is the one at index 19 of cmbPS text, or the first character of tbVID_KONTR
    ''' when cmbPS is blank. Every other case clears the selection before disabling the combo, so a
    ''' stale type can't stay selected.
    ''' </summary>
    Private Sub SetEnadledcmbTYPE_99010()
        'только для 61210
        If cmbKODOP.Text.Trim = "99010" Then
            If (cmbPS.Text.Trim.Length > 0 AndAlso (cmbPS.Text.Substring(19, 1) = "5" Or cmbPS.Text.Substring(19, 1) = "6")) _
                    Or (cmbPS.Text.Trim.Length = 0 AndAlso tbVID_KONTR.Text.Trim.Length > 0 AndAlso (tbVID_KONTR.Text.Substring(0, 1) = "5" Or tbVID_KONTR.Text.Substring(0, 1) = "6")) Then
                cmbTYPE_99010.Enabled = True
                Exit Sub
            End If
        End If

        cmbTYPE_99010.SelectedIndex = -1
        cmbTYPE_99010.Enabled = False
    End Sub

    ''' <summary>
    ''' Reloads the service-type list for an operation date. A blank date falls back to
    ''' Common.gBaseDate formatted dd.MM.yyyy. When the loader returns 0 the selection index is set
    ''' to -1, so no item is preselected.
    ''' </summary>
    Private Sub Read_VID_USLUG(ByVal sD_OPER As String)
        'Обновление списка видов услуг
        cmbVID_USLUG.Items.Clear()
        If VK.Read_VID_USLUG_DS(cmbVID_USLUG, DS_VID_USLUG, IIf(sD_OPER.Trim.Length = 0, Format(Common.gBaseDate, "dd.MM.yyyy"), sD_OPER)) = 0 Then
            cmbVID_USLUG.SelectedIndex = -1
        End If
    End Sub

    Private Sub tbD_VAL_PROD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_VAL_PROD.KeyDown
        ' Enter moves focus to the next tab stop. Handled stops the key's default processing.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_VAL_PROD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_VAL_PROD.TextChanged
        ' Typed text is filtered to date input, and Validating below then reformats or rejects it.
        Common.FiltrInputDate(tbD_VAL_PROD)
    End Sub

    Private Sub tbD_VAL_PROD_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbD_VAL_PROD.Validating
        ' A failed format check cancels validation, which keeps focus in the field until the date
        ' is corrected.
        If Common.FormatInputDateWithValidating(sender) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub tbSUM_VAL_PROD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUM_VAL_PROD.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True

            ' Enter goes to cmbKONTR_SROK when it is enabled. Otherwise the form switches to the
            ' payment tab and focuses cmbPR_PRED_DOC.
            If cmbKONTR_SROK.Enabled = True Then
                cmbKONTR_SROK.Focus()
            Else
                tabOPLATA_D.SelectedTab = tabOPLATA
                cmbPR_PRED_DOC.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the mandatory-sale share of the payment sum tbSUMP in lbProcentD_VAL_PROD. It computes
    ''' only when tbSUMP is filled and at least one of the percent, sum, days or date fields is
    ''' non-empty; otherwise the label is hidden. A typed percent wins over the date-based one.
    ''' </summary>
    Private Sub DefSumValProd()
        If tbSUMP.Text.Length > 0 AndAlso (tbPERCENT_VAL_PROD.Text.Length > 0 _
            Or tbSUM_VAL_PROD.Text.Length > 0 _
            Or tbCOUNT_DAYS_VAL_PROD.Text.Length > 0 _
            Or tbD_VAL_PROD.Text.Length > 0) Then
            Try
                'Определение сумма в валюте платежа обязательной продажи
                Dim dblPercent As Double = 0

                If tbPERCENT_VAL_PROD.Text.Length > 0 Then 'если введено вручную
                    dblPercent = tbPERCENT_VAL_PROD.Text
                ElseIf tbD_REFER.Text.Trim.Length > 0 Then
                    ' FormatDateForEqual makes the dates comparable with >= and <, so each band
                    ' includes its start and excludes its end. A reference date outside all three
                    ' bands gives 0.
                    If Common.FormatDateForEqual(tbD_REFER.Text) >= Common.FormatDateForEqual("01.01.2022") And Common.FormatDateForEqual(tbD_REFER.Text) < Common.FormatDateForEqual("28.02.2022") Then
                        dblPercent = 80
                    ElseIf Common.FormatDateForEqual(tbD_REFER.Text) >= Common.FormatDateForEqual("28.02.2022") And Common.FormatDateForEqual(tbD_REFER.Text) < Common.FormatDateForEqual("10.06.2022") Then
                        dblPercent = 50
                    ElseIf Common.FormatDateForEqual(tbD_REFER.Text) >= Common.FormatDateForEqual("16.10.2023") And Common.FormatDateForEqual(tbD_REFER.Text) < Common.FormatDateForEqual("01.05.2024") Then
                        dblPercent = 90
                    Else
                        dblPercent = 0
                    End If
                End If

                ' A percent of 0, whether typed or derived, hides the label instead of showing a
                ' zero amount.
                If dblPercent = 0 Then
                    lbProcentD_VAL_PROD.Text = ""
                    lbProcentD_VAL_PROD.Visible = False
                Else
                    ' Rounds to two places, with halves rounded away from zero. For example,
                    ' tbSUMP 1234.56 at 80 gives 987.648, shown as 987.65.
                    lbProcentD_VAL_PROD.Text = String.Format("{0}% в валюте платежа: {1}", dblPercent.ToString, Math.Round(tbSUMP.Text * (dblPercent / 100), 2, MidpointRounding.AwayFromZero).ToString)
                    lbProcentD_VAL_PROD.Visible = True
                End If
            Catch ex As Exception
                lbProcentD_VAL_PROD.Text = ""
                lbProcentD_VAL_PROD.Visible = False
            End Try
        Else
            lbProcentD_VAL_PROD.Text = ""
            lbProcentD_VAL_PROD.Visible = False
        End If
    End Sub

    Private Sub tbSUM_VAL_PROD_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbSUM_VAL_PROD.Validating
        ' The sale sum is reformatted, and the label is recomputed only when validation passes.
        If Common.FormatInputSumWithValidating(sender) = False Then
            e.Cancel = True
        Else
            DefSumValProd()
        End If
    End Sub

    Private Sub tbSUM_VAL_PROD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUM_VAL_PROD.TextChanged
        ' Typed text in the sale sum field is filtered as sum input.
        Common.FiltrInputSum(sender)
    End Sub

    Private Sub btnVAL_PROD_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVAL_PROD_Info.Click
        Information("Информация об обязательной продаже иностранной валюты указывается для платежей проведённых через счета резидента в банке УК, у которых:" & vbNewLine & vbNewLine & "- валюта платежа не равна 643;" & vbNewLine & "- дата операции в периоды:" & vbNewLine & "  с 01.01.2022 г. по 09.06.2022 г." & vbNewLine & "  или" & vbNewLine & "  с 16.10.2023 г. по 30.04.2024 г.;" & vbNewLine & "- признак платежа равен 1;" & vbNewLine & "- код вида ВО из списка:" & vbNewLine & "  10100, 10200, 20100, 20200, 20300, 20400, 21500," & vbNewLine & "  22100, 22110, 22200, 22210, 22300.", "Правило заполнения реквизита формы")
    End Sub

    Private Sub tbCOUNT_DAYS_VAL_PROD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCOUNT_DAYS_VAL_PROD.TextChanged
        ' The days field accepts number input only.
        Common.FiltrInputNumber(tbCOUNT_DAYS_VAL_PROD)
    End Sub

    Private Sub tbPERCENT_VAL_PROD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPERCENT_VAL_PROD.TextChanged
        ' The percent is filtered as sum input, so it may hold a fraction.
        Common.FiltrInputSum(tbPERCENT_VAL_PROD)
    End Sub

    Private Sub tbPERCENT_VAL_PROD_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbPERCENT_VAL_PROD.Validating
        ' The percent is validated with the sum rules, and the label is recomputed only when
        ' validation passes.
        If Common.FormatInputSumWithValidating(sender) = False Then
            e.Cancel = True
        Else
            DefSumValProd()
        End If
    End Sub

    Private Sub tbCOUNT_DAYS_VAL_PROD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCOUNT_DAYS_VAL_PROD.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPERCENT_VAL_PROD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPERCENT_VAL_PROD.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    'Заполнение таблицы деклараций на товары
    Private Sub FillDT()
        ' Reads the declarations for the current bank, resident and payment. On any non-OK status
        ' it shows the error and leaves the grid unchanged.
        Dim cmdDT As SqlCommand = Current.Sql.NewSqlCommand("dbo.OPLATA_DT_SELECT", CommandType.StoredProcedure)
        With cmdDT.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@OPL_ID", _opl_id)
        End With

        Dim result As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmdDT)
        If result.Status <> BCCAS.Security.ExecuteCommandStatus.OK Then
            Message.Error("Произошла ошибка при считывании информации о декларациях на товары.", result.Error, Me.Text)
            Exit Sub
        End If

        ' The grid's data source is replaced by the returned table.
        gridDT.UpdateDataSource(result.DT)
    End Sub

    Private Sub btnDTAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTAdd.Click
        ' Adding is refused unless IsEnabledDT holds, and then no dialog opens.
        If IsEnabledDT() = False Then
            Information("Информация о декларациях на товары заполняется только в режиме коррекции Платежа, для ВО с кодом 61210." & vbNewLine, Me.Text)
            Exit Sub
        End If
        Dim intPERIOD As String = ""
        ' intPERIOD is passed to VK.VALW_GetKodLat together with the currency text, then handed to
        ' the dialog.
        VK.VALW_GetKodLat(cmbVALK.Text, intPERIOD)
        Dim frmDT As New FrmOplata_DT(Action.Insert, _resident_id, _opl_id, gridDT, intPERIOD, True)
        frmDT.ShowDialog()
        ' The grid is reloaded from the database after the dialog closes, whatever its result.
        FillDT()
    End Sub

    Private Function IsEnabledDT() As Boolean
        ' True only in edit mode with operation code 61210.
        If _userOperation = Action.Edit And cmbKODOP.Text.Trim = "61210" Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnDTEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTEdit.Click
        ' Editing requires a current row and then reloads the grid after the dialog closes.
        If gridDT.CurrentRow IsNot Nothing Then
            Dim intPERIOD As String = ""
            VK.VALW_GetKodLat(cmbVALK.Text, intPERIOD)
            Dim frmDT As New FrmOplata_DT(Action.Edit, _resident_id, _opl_id, gridDT, intPERIOD, True)
            frmDT.ShowDialog()
            FillDT()
        End If
    End Sub

    Private Sub btnDTRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDTRemove.Click
        ' The current row's DT_ID is deleted in the database at once, not on form save. The grid
        ' reload runs whether or not the deletion succeeded.
        If gridDT.CurrentRow IsNot Nothing AndAlso Question("Удалить информацию о ДТ?") <> Windows.Forms.DialogResult.No Then
            RemoveDT(_resident_id, _opl_id, gridDT.Item("DT_ID", gridDT.CurrentRow.Index).FormattedValue)
            FillDT()
        End If
    End Sub

    Private Function RemoveDT(ByVal intRESIDENT_ID As Integer, ByVal intOPL_ID As Integer, ByVal intDT_ID As Integer) As Boolean
        Dim strERR_MSG As String = ""
        Dim cmdDT As New SqlCommand
        cmdDT.Connection = gConString
        cmdDT.CommandTimeout = gCommandTimeout
        cmdDT.CommandType = CommandType.StoredProcedure

        Try
            cmdDT.Connection.Open()

            'Удаление информации
            cmdDT.CommandText = "OPLATA_DT_DELETE"
            cmdDT.Parameters.Clear()
            With cmdDT.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
                .AddWithValue("@OPL_ID", intOPL_ID)
                .AddWithValue("@DT_ID", intDT_ID)
                .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
            End With
            cmdDT.ExecuteNonQuery()
            ' The output value is compared late-bound as an Object against 0.
            If cmdDT.Parameters("@RC").Value <> 0 Then
                strERR_MSG = cmdDT.Parameters("@ERR_MSG").Value.ToString
                Throw New Exception("Ошибка при удалении информации ДТ." & If(strERR_MSG.Length > 0, vbNewLine & vbNewLine & strERR_MSG, ""))
            End If
            Information("Информация ДТ удалена.", Me.Text)

            Return True
        Catch ex As Exception
            Message.Error("Не удалось удалить информацию ДТ." & vbNewLine & vbNewLine, ex, Me.Text)
            Return False
        Finally
            cmdDT.Connection.Close()
        End Try
    End Function

    Private Sub chkPR_NOT_BANK_UK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPR_NOT_BANK_UK.CheckedChanged
        ' The checkbox enables or disables all four registration-number fields together, so they
        ' are editable only while it is checked.
        txtRegnbNotBankUK.Enabled = chkPR_NOT_BANK_UK.Checked
        txtRegnbNotBankUK2.Enabled = chkPR_NOT_BANK_UK.Checked
        tbREGNB_NOT_BANK_UK1.Enabled = chkPR_NOT_BANK_UK.Checked
        tbREGNB_NOT_BANK_UK2.Enabled = chkPR_NOT_BANK_UK.Checked
    End Sub

    Private Sub chkPR_NOT_BANK_UK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NOT_BANK_UK.KeyDown
        ' Enter moves focus forward without toggling the checkbox, because Handled is set first.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbREGNB_NOT_BANK_UK1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbREGNB_NOT_BANK_UK1.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbREGNB_NOT_BANK_UK2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbREGNB_NOT_BANK_UK2.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_CASH_SCHET_KASSA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_CASH_SCHET_KASSA.TextChanged
        ' Typed text in the cash date field is filtered to date input.
        Common.FiltrInputDate(tbD_CASH_SCHET_KASSA)
    End Sub

    Private Sub tbD_CASH_SCHET_KASSA_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbD_CASH_SCHET_KASSA.Validating
        ' A failed format check cancels validation, which keeps focus in the cash date field.
        If Common.FormatInputDateWithValidating(sender) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub tbD_CASH_SCHET_KASSA_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CASH_SCHET_KASSA.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbPR_CASH_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbPR_CASH.KeyDown
        ' Enter on the cash combo moves focus to the next tab stop.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

End Class
