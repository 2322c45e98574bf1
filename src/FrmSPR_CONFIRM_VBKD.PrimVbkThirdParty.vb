' Handles the VBK note and the third-party tab of the confirmation form. CheckPrimVBK sends the
' note text to a stored procedure that finds fragments belonging in dedicated fields. If the user
' agrees, it moves those fragments into the matching checkboxes and text box and replaces the note
' with the procedure's returned text. The FTS letter controls rebuild the note through MakePrimVBK
' whenever they change. The third-party combo is filled from a stored procedure behind a blank
' placeholder row, and choosing an entry copies its code, name and INN into the detail boxes.
Imports BCCAS
Imports BCCAS.Security
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRM_VBKD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only shows fixed help text listing the fields that make up the final VBK note; nothing on
    ''' the form is read or changed.
    ''' </summary>
    Private Sub btnPRIM_VBK_Info_Click(sender As Object, e As EventArgs) Handles btnPRIM_VBK_Info.Click
        Message.Information("Итоговое примечание, отображаемое в ВБК, " &
                            "формируется на основании значений " &
                            "следующих реквизитов формы:" & vbNewLine & vbNewLine &
                            "   - Примечание для ВБК;" & vbNewLine &
                            "   - Информация о векселе;" & vbNewLine &
                            "   - Оформление на основании 138-И пункта 9.1.1 / 181-И пункта 8.1.1;" & vbNewLine &
                            "   - Оформление на основании 138-И пункта 13.4 / 181-И 11.3;" & vbNewLine &
                            "   - Ввод на основании письма из ФТС России;" & vbNewLine &
                            "   - Исполнение обязательств в счёт процентных платежей (признак «П»);" & vbNewLine &
                            "   - Признак невозврата (признак «Ф»);" & vbNewLine &
                            "   - Признак особенностей учёта информации по ДТ;" & vbNewLine &
                            "   - Признак завышения стоимости ввозимых на территорию РФ товаров " &
                            "относительно их рыночной стоимости;" & vbNewLine &
                            "   - Информация о товарах, включенных в " &
                            "ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ.",
                            "Правило заполнения реквизита формы")
    End Sub

    ''' <summary>
    ''' Enter moves focus forward to the next tab-stop control, searching nested containers and
    ''' wrapping past the last one; the next four handlers do the same for their boxes.
    ''' </summary>
    Private Sub tbVEKSEL_KeyDown(sender As Object, e As KeyEventArgs) Handles tbVEKSEL.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_VBK_Full_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM_VBK_Full.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbU_ISB_ID_KeyDown(sender As Object, e As KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPR_DU_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPR_DU.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPR1_DU_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPR1_DU.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each output flag that comes back non-null marks one kind of information the procedure
    ''' recognised in the note. Form controls change only if the user answers Yes, except the trim
    ''' just below, which always happens.
    ''' </summary>
    Private Sub CheckPrimVBK()
        tbPRIM_VBK.Text = tbPRIM_VBK.Text.Trim

        Dim SQLC As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_PRIM_VBK_SPLIT",
                                                                   CommandType.StoredProcedure)
        With SQLC.Parameters
            .AddWithValue("@KODD", cmbKODD.Text)
            ' Sends the 20th character (index 19) of the trimmed passport number, or NULL when the
            ' box is empty; non-empty text is expected to hold at least 20 characters after
            ' trimming, otherwise Substring throws.
            .AddWithValue("@UK_TYPE", If(tbN_PS.Text.Length <= 0, DBNull.Value, tbN_PS.Text.Trim.Substring(19, 1)))
            ' Section "III.II" maps to "2"; any other value, including empty, maps to "1".
            .AddWithValue("@PR_N_RAZDEL_VBK", If(tbPR_N_RAZDEL_VBK.Text = "III.II", "2", "1"))
            ' InputOutput, so the procedure can return the note with the recognised fragments cut
            ' out; that value is applied only on a Yes answer.
            .AddWithValue("@PRIM_VBK", tbPRIM_VBK.Text).Direction = ParameterDirection.InputOutput
            ' One-character flags, except @PR1_DU with two characters and @VEKSEL with up to 500;
            ' only null versus non-null matters for the flags below.
            .Add("@PR_911", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_134", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_DU", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR1_DU", SqlDbType.Char, 2).Direction = ParameterDirection.Output
            .Add("@VEKSEL", SqlDbType.VarChar, 500).Direction = ParameterDirection.Output
            .Add("@PR_PROC_PLAT", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_NEVOZVR", SqlDbType.Char, 1).Direction = ParameterDirection.Output
        End With

        Dim ei As ExecuteInfo = Sql.ExecuteCommand(SQLC)

        If ei.Status = Security.ExecuteCommandStatus.Success Then
            Dim Mess As String = ""
            ' Mess is built only when @PR_DU or @PR1_DU is non-null; with both set it reads
            ' "Информация о признаке особенностей ... и признаке завышения ... может быть получена
            ' исключительно при загрузке из ФТС России."
            If Not (IsDBNull(SQLC.Parameters("@PR_DU").Value) And IsDBNull(SQLC.Parameters("@PR1_DU").Value)) Then
                If Not IsDBNull(SQLC.Parameters("@PR_DU").Value) Then Mess = "Информация о признаке особенностей учёта информации по ДТ"
                If Not IsDBNull(SQLC.Parameters("@PR1_DU").Value) Then _
                        Mess = Mess & If(Mess.Length = 0, "Информация о признаке завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости", " и признаке завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости")
                ' These two items are never copied into any control further down, so accepting
                ' only removes them from the note.
                Mess = Mess & " может быть получена исключительно при загрузке из ФТС России." & vbNewLine &
                    "Данная информация будет исключена из поля ""Иная дополнительная информации (примечание)""."
            End If

            Dim MessInt As String = ""
            ' Lists each non-null output among the five in a fixed order: bill, 9.1.1, 13.4,
            ' interest payments, non-return; if all five are null, MessInt stays empty.
            If Not (IsDBNull(SQLC.Parameters("@PR_911").Value) And IsDBNull(SQLC.Parameters("@PR_134").Value) _
              And IsDBNull(SQLC.Parameters("@VEKSEL").Value) And IsDBNull(SQLC.Parameters("@PR_PROC_PLAT").Value) _
              And IsDBNull(SQLC.Parameters("@PR_NEVOZVR").Value)) Then
                MessInt = "Следующая информация должна быть отражена в соответсвующих полях:" & vbNewLine &
                                           If(Not IsDBNull(SQLC.Parameters("@VEKSEL").Value), " - Информация о векселе;" & vbNewLine, "") &
                                           If(Not IsDBNull(SQLC.Parameters("@PR_911").Value), " - Оформление на основании 138-И пункта 9.1.1 / 181-И пункта 8.1.1;" & vbNewLine, "") &
                                           If(Not IsDBNull(SQLC.Parameters("@PR_134").Value), " - Оформление на основании 138-И пункта 13.4 / 181-И 11.3;" & vbNewLine, "") &
                                           If(Not IsDBNull(SQLC.Parameters("@PR_PROC_PLAT").Value), " - Исполнение обязательств в счёт процентных платежей (признак «П»);" & vbNewLine, "") &
                                           If(Not IsDBNull(SQLC.Parameters("@PR_NEVOZVR").Value), " - Признак невозврата (признак «Ф»).", "")
            End If

            ' No prompt appears when neither message has text. The question asks to also fill
            ' fields only when MessInt has text; the body shows Mess first, then MessInt on a new
            ' line.
            If Mess.Length > 0 Or MessInt.Length > 0 Then
                If Message.Question("В поле ""Иная дополнительная информации (примечание)"" содержится избыточная информация." & vbNewLine & vbNewLine &
                                    If(Mess.Length > 0, Mess & If(MessInt.Length > 0, vbNewLine & MessInt, ""), MessInt),
                                    If(MessInt.Length > 0, "Исключить избыточную информацию из поля ""Иная дополнительная информации (примечание)"" и отразить в соответствующих полях?",
                                                           "Исключить избыточную информацию из поля ""Иная дополнительная информации (примечание)""?"),
                                    "Проверка примечания", True) = DialogResult.Yes Then
                    ' Checkboxes are only ever set, never cleared, and tbVEKSEL is filled only
                    ' when empty, so existing user input is kept; the note itself is then replaced
                    ' in full.
                    If Not IsDBNull(SQLC.Parameters("@PR_911").Value) AndAlso Not chkPR_911.Checked Then chkPR_911.Checked = True
                    If Not IsDBNull(SQLC.Parameters("@PR_134").Value) AndAlso Not chkPR_134.Checked Then chkPR_134.Checked = True
                    If Not IsDBNull(SQLC.Parameters("@VEKSEL").Value) AndAlso tbVEKSEL.Text.Length = 0 Then tbVEKSEL.Text = SQLC.Parameters("@VEKSEL").Value.ToString
                    If Not IsDBNull(SQLC.Parameters("@PR_PROC_PLAT").Value) AndAlso Not chkPR_PROC_PLAT.Checked Then chkPR_PROC_PLAT.Checked = True
                    If Not IsDBNull(SQLC.Parameters("@PR_NEVOZVR").Value) AndAlso Not chkPR_NEVOZVR.Checked Then chkPR_NEVOZVR.Checked = True
                    tbPRIM_VBK.Text = SQLC.Parameters("@PRIM_VBK").Value.ToString
                End If
            End If
        Else
            ' On failure the form is left as it was, apart from the trimmed note.
            Message.Error("Ошибка при проверке корректного заполнения примечания.", ei.[Error], [Text])
        End If
    End Sub

    Private Sub tbFTS_LETTER_DATE_TextChanged(sender As Object, e As EventArgs) Handles tbFTS_LETTER_DATE.TextChanged
        FiltrInputDate(tbFTS_LETTER_DATE)
    End Sub

    Private Sub tbFTS_LETTER_DATE_Validating(sender As Object, e As CancelEventArgs) Handles tbFTS_LETTER_DATE.Validating
        ' Cancels leaving the box when the date cannot be formatted, but MakePrimVBK runs in
        ' either case.
        If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
        MakePrimVBK()
    End Sub

    ''' <summary>
    ''' Enables the letter number and date controls only while the checkbox is set.
    ''' </summary>
    Private Sub chkFTS_LETTER_CheckedChanged(ByVal sender As [Object], ByVal e As System.EventArgs) Handles chkPR_FTS_LETTER.CheckedChanged
        lbFTS_LETTER_NUMBER.Enabled = chkPR_FTS_LETTER.Checked
        lbFTS_LETTER_DATE.Enabled = chkPR_FTS_LETTER.Checked
        tbFTS_LETTER_NUMBER.Enabled = chkPR_FTS_LETTER.Checked
        tbFTS_LETTER_DATE.Enabled = chkPR_FTS_LETTER.Checked
        ' Clearing the number and date before MakePrimVBK runs keeps an unchecked letter out of
        ' the rebuilt note; the date reset also raises its TextChanged handler.
        If Not chkPR_FTS_LETTER.Checked Then
            tbFTS_LETTER_NUMBER.Text = ""
            tbFTS_LETTER_DATE.Text = ""
        End If
        MakePrimVBK()
    End Sub

    Private Sub tbFTS_LETTER_NUMBER_Validating(sender As Object, e As CancelEventArgs) Handles tbFTS_LETTER_NUMBER.Validating
        MakePrimVBK()
    End Sub

    ''' <summary>
    ''' Loads third parties for the current bank and resident. thirdPartyID 0 keeps the previous
    ''' selection; any other value selects that ID instead.
    ''' </summary>
    Private Sub FillTabThird_Party(Optional thirdPartyID As Integer = 0)
        Dim sqlC As SqlCommand = Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_SELECT",
                                                                   CommandType.StoredProcedure)
        sqlC.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlC.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)

        Dim eiQ As ExecuteQueryInfo = Sql.ExecuteQuery(sqlC)

        If eiQ.Status <> ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения информации Третьих лиц.", eiQ.Error, "Третьи лица")
            Exit Sub
        End If

        ' Placeholder row with ID -1 and an empty name sits at index 0 and stands for no third
        ' party.
        Dim dRow = eiQ.DT.NewRow
        dRow("THIRD_PARTY_ID") = -1
        dRow("NAME") = ""
        eiQ.DT.Rows.InsertAt(dRow, 0)

        ' The current selection is read before rebinding, which replaces it; Nothing becomes 0.
        ' For example, with 5 selected, a call with 0 reselects 5, while a call with 12 selects
        ' 12.
        Dim curTHIRD_PARTY As Integer = If(cmbTHIRD_PARTY.SelectedValue Is Nothing, 0, cmbTHIRD_PARTY.SelectedValue)
        cmbTHIRD_PARTY.DataSource = eiQ.DT
        ' Both index and value are reset so the combo starts on the placeholder or on nothing
        ' before any reselection.
        cmbTHIRD_PARTY.SelectedIndex = -1
        cmbTHIRD_PARTY.SelectedValue = -1
        If thirdPartyID = 0 Then
            If curTHIRD_PARTY <> 0 Then
                cmbTHIRD_PARTY.SelectedValue = curTHIRD_PARTY
            End If
        Else
            cmbTHIRD_PARTY.SelectedValue = thirdPartyID
        End If
        ' Search is enabled only when at least one real row exists beyond the placeholder.
        btnFindThirdParty.Enabled = cmbTHIRD_PARTY.Items.Count > 1
    End Sub

    Private Sub cmbTHIRD_PARTY_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTHIRD_PARTY.SelectedValueChanged
        ' A missing value or the -1 placeholder clears the three detail boxes.
        If If(cmbTHIRD_PARTY.SelectedValue, -1) = -1 Then
            tbTHIRD_PARTY_KODS.Text = ""
            tbTHIRD_PARTY_KODS_NAME.Text = ""
            tbTHIRD_PARTY_INN.Text = ""
        Else
            ' Reads the KODS, KODS_NAME and INN columns of the bound row behind the selected item.
            tbTHIRD_PARTY_KODS.Text = CType(cmbTHIRD_PARTY.SelectedItem, DataRowView)("KODS").ToString()
            tbTHIRD_PARTY_KODS_NAME.Text = CType(cmbTHIRD_PARTY.SelectedItem, DataRowView)("KODS_NAME").ToString()
            tbTHIRD_PARTY_INN.Text = CType(cmbTHIRD_PARTY.SelectedItem, DataRowView)("INN").ToString()
        End If
    End Sub

    Private Sub btnFindThirdParty_Click(sender As Object, e As EventArgs) Handles btnFindThirdParty.Click
        FindInCmb(cmbTHIRD_PARTY, True, False, "", Nothing)
    End Sub

    Private Sub btnAddThirdParty_Click(sender As Object, e As EventArgs) Handles btnAddThirdParty.Click
        ' Opens the editor in insert mode for this resident. A non-zero NewThirdPartyID means a
        ' record was created, so the list is reloaded with it selected; 0 leaves the combo
        ' untouched.
        Using frmEditThirdParty As New FrmEDIT_THIRD_PARTY(Action.Insert, RESIDENT_ID, 0)
            frmEditThirdParty.ShowDialog()
            If frmEditThirdParty.NewThirdPartyID <> 0 Then FillTabThird_Party(frmEditThirdParty.NewThirdPartyID)
        End Using
    End Sub
End Class
