' Handles two parts of a confirmation form: checking the free-text note field through a stored
' procedure, and choosing a third party from a database-backed combo box. CheckPrimVBK sends the
' note to the server, which returns flags for content that belongs in other fields along with a
' cleaned note. If the user agrees, the matching controls are filled and the note is replaced.
' Several letter-field handlers call MakePrimVBK after changes. FillTabThird_Party rebinds the
' third-party combo, and the selection handler copies the chosen row's codes into the read-only
' text boxes.
Imports System.ComponentModel
Imports BCCAS
Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks the server whether the note holds information that must not stay there, explains it to
    ''' the user and, only on a Yes answer, moves it into the proper controls.
    ''' </summary>
    Private Sub CheckPrimVBK()
        ' The trimmed text is written back to the box before the call, so it stays trimmed even if
        ' the user declines or the call fails.
        tbPRIM_VBK.Text = tbPRIM_VBK.Text.Trim

        Dim com As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_PRIM_VBK_SPLIT", CommandType.StoredProcedure)
        With com.Parameters
            .AddWithValue("@KODD", cmbKODD.Text)
            ' Sends the single character at zero-based position 19 of the trimmed selection text,
            ' or a database null when nothing is selected.
            .AddWithValue("@UK_TYPE", If(cmbUK.Text.Length <= 0, DBNull.Value, cmbUK.Text.Trim.Substring(19, 1)))
            ' Only the exact section text "III.II" maps to "2"; any other value, including empty,
            ' maps to "1".
            .AddWithValue("@PR_N_RAZDEL_VBK", If(tbPR_N_RAZDEL_VBK.Text = "III.II", "2", "1"))
            ' In/out parameter: it sends the current note and, after execution, holds the note
            ' with the flagged fragments removed, which is applied on Yes.
            .AddWithValue("@PRIM_VBK", tbPRIM_VBK.Text).Direction = ParameterDirection.InputOutput
            ' выходные
            .Add("@PR_911", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            ' Each output is null when the procedure found nothing of that kind; the code below
            ' tests only for null, not for the values returned.
            .Add("@PR_134", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_DU", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR1_DU", SqlDbType.Char, 2).Direction = ParameterDirection.Output
            .Add("@VEKSEL", SqlDbType.VarChar, 500).Direction = ParameterDirection.Output
            .Add("@PR_PROC_PLAT", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_NEVOZVR", SqlDbType.Char, 1).Direction = ParameterDirection.Output
        End With

        ' On a non-zero status none of the output parameters is read, so the form is left
        ' unchanged apart from the trim above.
        Dim info = BCCAS.Security.Sql.ExecuteCommand(com)
        If info.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при проверке корректного заполнения примечания.", info.Error, Me.Text)
        Else
            Dim msgDU As String = ""
            ' The message is built when at least one of the two customs flags is non-null; the
            ' second phrase starts with "and" only if the first was already added.
            If Not (IsDBNull(com.Parameters("@PR_DU").Value) And IsDBNull(com.Parameters("@PR1_DU").Value)) Then
                If Not IsDBNull(com.Parameters("@PR_DU").Value) Then msgDU = "Информация о признаке особенностей учёта информации по ДТ"
                If Not IsDBNull(com.Parameters("@PR1_DU").Value) Then
                    ' For example, with only the second flag set, msgDU begins with the standalone
                    ' wording; with both set, it continues the first sentence.
                    msgDU &= If(msgDU.Length = 0, "Информация о признаке завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости",
                                                  " и признаке завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости")
                End If
                ' Both variants end with the same explanation: this data comes only from the
                ' customs service load and will be cut from the note, not moved to any field.
                msgDU &= " может быть получена исключительно при загрузке из ФТС России." & vbNewLine &
                         "Данная информация будет исключена из поля ""Иная дополнительная информации (примечание)""."
            End If

            Dim msgOther As String = ""
            ' The non-short-circuit And only combines nullness checks, so evaluating every operand
            ' has no side effect.
            If Not (IsDBNull(com.Parameters("@PR_911").Value) And IsDBNull(com.Parameters("@PR_134").Value) And
                    IsDBNull(com.Parameters("@VEKSEL").Value) And IsDBNull(com.Parameters("@PR_PROC_PLAT").Value) And
                    IsDBNull(com.Parameters("@PR_NEVOZVR").Value)) Then
                ' Builds one bulleted line per non-null flag in a fixed order (bill, 9.1.1, 13.4,
                ' interest payments, non-return).
                msgOther = "Следующая информация должна быть отражена в соответсвующих полях:" & vbNewLine &
                           If(Not IsDBNull(com.Parameters("@VEKSEL").Value), " - Информация о векселе;" & vbNewLine, "") &
                           If(Not IsDBNull(com.Parameters("@PR_911").Value), " - Оформление на основании 138-И пункта 9.1.1 / 181-И пункта 8.1.1;" & vbNewLine, "") &
                           If(Not IsDBNull(com.Parameters("@PR_134").Value), " - Оформление на основании 138-И пункта 13.4 / 181-И 11.3;" & vbNewLine, "") &
                           If(Not IsDBNull(com.Parameters("@PR_PROC_PLAT").Value), " - Исполнение обязательств в счёт процентных платежей (признак «П»);" & vbNewLine, "") &
                           If(Not IsDBNull(com.Parameters("@PR_NEVOZVR").Value), " - Признак невозврата (признак «Ф»).", "")
            End If

            ' If no flag came back, the user is not asked and the note stays as typed.
            If msgDU.Length > 0 Or msgOther.Length > 0 Then
                ' The final prompt mentions moving data to fields only when msgOther is present,
                ' because customs-only data is just removed.
                Select Case BCCAS.Message.Question("В поле ""Иная дополнительная информации (примечание)"" содержится избыточная информация." & vbNewLine & vbNewLine &
                                                   If(msgDU.Length > 0, msgDU & If(msgOther.Length > 0, vbNewLine & msgOther, ""), msgOther),
                                                   If(msgOther.Length > 0, "Исключить избыточную информацию из поля ""Иная дополнительная информации (примечание)"" и отразить в соответствующих полях?",
                                                                           "Исключить избыточную информацию из поля ""Иная дополнительная информации (примечание)""?"),
                                                   "Проверка примечания", True)
                    ' Any answer other than Yes leaves every control untouched.
                    Case System.Windows.Forms.DialogResult.Yes
                        ' Each checkbox is only switched on, never off, so flags the user already
                        ' set are kept.
                        If Not (IsDBNull(com.Parameters("@PR_911").Value)) AndAlso Not chkPR_911.Checked Then
                            chkPR_911.Checked = True
                        End If
                        If Not (IsDBNull(com.Parameters("@PR_134").Value)) AndAlso Not chkPR_134.Checked Then
                            chkPR_134.Checked = True
                        End If
                        ' The bill text from the server fills the box only when it is empty, so
                        ' existing user input is never overwritten.
                        If Not (IsDBNull(com.Parameters("@VEKSEL").Value)) AndAlso tbVEKSEL.Text.Length = 0 Then
                            tbVEKSEL.Text = com.Parameters("@VEKSEL").Value.ToString
                        End If
                        If Not (IsDBNull(com.Parameters("@PR_PROC_PLAT").Value)) AndAlso Not chkPR_PROC_PLAT.Checked Then
                            chkPR_PROC_PLAT.Checked = True
                        End If
                        If Not (IsDBNull(com.Parameters("@PR_NEVOZVR").Value)) AndAlso Not chkPR_NEVOZVR.Checked Then
                            chkPR_NEVOZVR.Checked = True
                        End If
                        ' The cleaned note replaces the text only after the other fields are
                        ' filled, so the removed data is not lost.
                        tbPRIM_VBK.Text = com.Parameters("@PRIM_VBK").Value.ToString
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' The four amount boxes share one input filter, run on each text change.
    ''' </summary>
    Private Sub tbSUM1_265FZ_TextChanged(sender As Object, e As EventArgs) Handles tbSUM1_265FZ.TextChanged
        FiltrInputSum(tbSUM1_265FZ)
    End Sub

    Private Sub tbSUM1_N_265FZ_TextChanged(sender As Object, e As EventArgs) Handles tbSUM1_N_265FZ.TextChanged
        FiltrInputSum(tbSUM1_N_265FZ)
    End Sub

    Private Sub tbSUM2_265FZ_TextChanged(sender As Object, e As EventArgs) Handles tbSUM2_265FZ.TextChanged
        FiltrInputSum(tbSUM2_265FZ)
    End Sub

    Private Sub tbSUM2_N_265FZ_TextChanged(sender As Object, e As EventArgs) Handles tbSUM2_N_265FZ.TextChanged
        FiltrInputSum(tbSUM2_N_265FZ)
    End Sub

    Private Sub tbFTS_LETTER_DATE_TextChanged(sender As Object, e As EventArgs) Handles tbFTS_LETTER_DATE.TextChanged
        FiltrInputDate(tbFTS_LETTER_DATE)
    End Sub

    Private Sub tbFTS_LETTER_DATE_Validating(sender As Object, e As CancelEventArgs) Handles tbFTS_LETTER_DATE.Validating
        ' A failed date format check cancels validation and keeps focus in the box, but the note
        ' is still rebuilt below either way.
        If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
        MakePrimVBK()
    End Sub

    ''' <summary>
    ''' The letter number and date, with their labels, are usable only while the letter flag is
    ''' checked.
    ''' </summary>
    Private Sub chkFTS_LETTER_CheckedChanged(sender As Object, e As EventArgs) Handles chkPR_FTS_LETTER.CheckedChanged
        lbFTS_LETTER_NUMBER.Enabled = chkPR_FTS_LETTER.Checked
        lbFTS_LETTER_DATE.Enabled = chkPR_FTS_LETTER.Checked
        tbFTS_LETTER_NUMBER.Enabled = chkPR_FTS_LETTER.Checked
        tbFTS_LETTER_DATE.Enabled = chkPR_FTS_LETTER.Checked
        ' Clearing happens before MakePrimVBK so that the rebuilt note no longer carries the old
        ' letter details.
        If Not chkPR_FTS_LETTER.Checked Then
            tbFTS_LETTER_NUMBER.Text = ""
            tbFTS_LETTER_DATE.Text = ""
        End If
        MakePrimVBK()
    End Sub

    ''' <summary>
    ''' Leaving the letter number box rebuilds the note from the current letter fields.
    ''' </summary>
    Private Sub tbFTS_LETTER_NUMBER_Validating(sender As Object, e As CancelEventArgs) Handles tbFTS_LETTER_NUMBER.Validating
        MakePrimVBK()
    End Sub

    ''' <summary>
    ''' Changes captions on the customs-declaration tab to statistical-form wording for document
    ''' codes 22_3 and 22_4, and back to declaration wording for all other codes.
    ''' </summary>
    Private Sub TunerFTSText()
        Dim isStatForm As Boolean = cmbKODD.Text.Length > 0 AndAlso (cmbKODD.Text = "22_3" Or cmbKODD.Text = "22_4")
        TabDTInfo.Text = $"4. Информация {If(isStatForm, "Статформы", "ДТ")}"
        gbFTS_Load.Text = $"Информация о загрузке {If(isStatForm, "Статформы", "ДТ")} из ФТС России"
        btnShowGTD.Text = $"Детализация {If(isStatForm, "Статформы", "ДТ")}"
        lbKOR_GTD.Text = $"Признак корректировки {If(isStatForm, "Статформы", "ДТ")}"
        lbN_KOR_GTD.Text = $"Номер корректировки {If(isStatForm, "Статформы", "ДТ")}"
        ' This caption uses the prepositional form "Статформе" rather than "Статформы", because it
        ' follows "по".
        lbPRIM_VBK_GR12.Text = $"Дополнительная информация по {If(isStatForm, "Статформе", "ДТ")} (графа 12 в разделе III ВБК)"
    End Sub

    ''' <summary>
    ''' Reloads the third-party list for the current bank and resident; a non-zero thirdPartyID
    ''' selects that record, while zero tries to keep the current selection.
    ''' </summary>
    Private Sub FillTabThird_Party(Optional thirdPartyID As Integer = 0)
        ' Заполняем основной комбобокс всеми подходящими записями (+ пустое значение)

        Dim com As SqlCommand = Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_SELECT", CommandType.StoredProcedure)
        com.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        com.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        Dim info = BCCAS.Security.Sql.ExecuteQuery(com)
        ' On a read error the combo keeps its previous data source and selection.
        If info.Status <> 0 Then
            BCCAS.Message.Error("Ошибка чтения информации Третьих лиц.", info.Error, "Третьи лица")
            Exit Sub
        End If

        ' A blank row with ID -1 is put first so the user can clear the choice; the selection
        ' handler treats -1 as "no third party".
        Dim row As DataRow = info.DT.NewRow
        row("THIRD_PARTY_ID") = -1
        row("NAME") = ""
        info.DT.Rows.InsertAt(row, 0)

        ' The selection is read before rebinding, because setting the data source resets it;
        ' Nothing becomes 0, meaning there is nothing to restore.
        Dim currentThirdPartyID As Integer = CInt(If(cmbTHIRD_PARTY.SelectedValue, 0))

        cmbTHIRD_PARTY.DataSource = info.DT
        cmbTHIRD_PARTY.SelectedIndex = -1
        ' Forces the blank row, so the text fields are cleared unless a selection is restored
        ' below.
        cmbTHIRD_PARTY.SelectedValue = -1

        ' For example, a call with 0 after the user picked ID 7 restores 7, while a call with 12
        ' after adding a record selects 12.
        If thirdPartyID = 0 Then
            If currentThirdPartyID <> 0 Then cmbTHIRD_PARTY.SelectedValue = currentThirdPartyID
        Else
            cmbTHIRD_PARTY.SelectedValue = thirdPartyID
        End If

        ' Searching makes sense only when there is at least one real record besides the blank row.
        btnFindThirdParty.Enabled = cmbTHIRD_PARTY.Items.Count > 1
    End Sub

    Private Sub cmbTHIRD_PARTY_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTHIRD_PARTY.SelectedValueChanged
        ' Both an unset value and the blank row (-1) clear the three fields.
        If If(cmbTHIRD_PARTY.SelectedValue, -1) = -1 Then ' отменяем выбор
            Me.tbTHIRD_PARTY_KODS.Text = ""
            Me.tbTHIRD_PARTY_KODS_NAME.Text = ""
            Me.tbTHIRD_PARTY_INN.Text = ""
        Else
            ' The codes and INN are taken from the bound row of the selected item, so the query
            ' result must contain KODS, KODS_NAME and INN columns.
            Me.tbTHIRD_PARTY_KODS.Text = CType(Me.cmbTHIRD_PARTY.SelectedItem, DataRowView).Item("KODS").ToString
            Me.tbTHIRD_PARTY_KODS_NAME.Text = CType(Me.cmbTHIRD_PARTY.SelectedItem, DataRowView).Item("KODS_NAME").ToString
            Me.tbTHIRD_PARTY_INN.Text = CType(Me.cmbTHIRD_PARTY.SelectedItem, DataRowView).Item("INN").ToString
        End If
    End Sub

    ''' <summary>
    ''' Delegates the search within the combo's items to a shared combo-search helper.
    ''' </summary>
    Private Sub btnFindThirdParty_Click(sender As Object, e As EventArgs) Handles btnFindThirdParty.Click
        ELSANOR.REFRESH.FindInCmb(cmbTHIRD_PARTY, True, False, "", Nothing)
    End Sub

    Private Sub btnAddThirdParty_Click(sender As Object, e As EventArgs) Handles btnAddThirdParty.Click
        ' Opens the third-party editor in insert mode for the current resident; the Using block
        ' disposes the dialog after reading its result.
        Using frm = New FrmEDIT_THIRD_PARTY(Action.Insert, _resident_id, 0)
            frm.ShowDialog()
            ' A zero ID means nothing was saved, so the list is reloaded only when a record was
            ' added, with that record selected.
            If frm.NewThirdPartyID <> 0 Then Me.FillTabThird_Party(frm.NewThirdPartyID)
        End Using
    End Sub

    Private Sub cmbTHIRD_PARTY_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTHIRD_PARTY.KeyDown
        ' Enter skips ahead to the authorised-person tab and places the cursor in its first
        ' position field.
        If e.KeyCode = Keys.Enter Then
            TabSPR_CONFIRM.SelectedTab = TabUpolnom
            tbDOLUpolnomB.Focus()
        End If
    End Sub

End Class
