' Manages the contract form's transferee-details tab (tab 8) and its grids: transfers,
' re-registrations, third parties, payments and payment documents. Check_ResidentDetails_8 runs a
' chain of checks that throw on the first failure; one Catch turns any failure into a warning, a
' switch to tab 8 and a focused field. Transfer, re-registration and third-party rows are edited
' in modal dialogs that are handed the grid. Removing a re-registration or third-party row records
' its database ID in a list that the matching Fill method clears on reload. Payments are deleted
' at once and the grid is re-read with ReadOplata. Payment documents come from one table split
' across two filtered grids.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security
Imports System.Data.OleDb

Partial Class FrmUK_Contract
    Inherits Form

    ''' <summary>
    ''' Returns True when tab 8 is consistent with the closing basis sO_CLOSE and closing date
    ''' sD_CLOSE, and False after warning the user. The checks run in order: is anything entered,
    ''' does the creditor attribute suit the 01.10.2022 cutoff, is the attribute/basis pair allowed,
    ''' and then the rules for attribute index 1, 2 or 3. Dates are compared only after both sides
    ''' pass through FormatDateForEqual. When the user declines to clear fields, an exception with
    ''' an empty message is thrown, so the user gets no second warning.
    ''' </summary>
    Private Function Check_ResidentDetails_8(ByVal sO_CLOSE As String, sD_CLOSE As String) As Boolean
        ' Each failing check sets this just before it throws, so the Catch can put the cursor on
        ' the offending field. It stays Nothing for checks that have no single field.
        Dim findControl As Control = Nothing
        Try
            Dim IsResidentDetails_8 As Boolean = False
            ' Checks whether the tab holds any entry at all. Untrimmed Length is used, so a field
            ' holding only spaces counts as filled here.
            If tb8_City.Text.Length > 0 Or tb8_DGR.Text.Length > 0 Or tb8_House.Text.Length > 0 Or
                tb8_INN.Text.Length > 0 Or tb8_Korpus.Text.Length > 0 Or tb8_KPP.Text.Length > 0 Or
                tb8_NameR.Text.Length > 0 Or tb8_Office.Text.Length > 0 Or tb8_OGRN.Text.Length > 0 Or
                tb8_Punkt.Text.Length > 0 Or tb8_Region.Text.Length > 0 Or tb8_Street.Text.Length > 0 Or
                tb8_Sub.Text.Length > 0 Or
                tbDOCUMENT_DATE.Text.Length > 0 Or tbDOCUMENT_NUMBER.Text.Length > 0 Or
                cmbP_PRIZ_CREDITOR.Text.Length > 0 Or cmbP_KODS.Text.Length > 0 Then
                IsResidentDetails_8 = True
            End If
            ' IndexOf is a substring test, so the basis matches wherever "6.1.3" or "6.1.4"
            ' appears in sO_CLOSE. These two bases require tab 8 to be filled.
            If (sO_CLOSE.IndexOf("6.1.3") > -1 Or sO_CLOSE.IndexOf("6.1.4") > -1) AndAlso IsResidentDetails_8 = False Then
                Throw New Exception("При снятии с учета контракта на основании 6.1.3 или 6.1.4 необходимо заполнить реквизиты на вкладке 8.")
            Else
                ' The tab is empty and no basis requires it, so the remaining checks do not apply.
                If IsResidentDetails_8 = False Then
                    Return True
                End If
            End If
            '==============================================================================================================
            If (sD_CLOSE.Length > 0 AndAlso FormatDateForEqual(sD_CLOSE) >= FormatDateForEqual("01.10.2022")) Or
                (sD_CLOSE.Length = 0 And FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022")) Then
                'Дата закрытия контракта начиная с 01.10.2022
                If cmbP_PRIZ_CREDITOR.SelectedIndex < 1 Then
                    ' From the cutoff on (judged by the closing date, or by gBaseDate when there
                    ' is none), an attribute is required. The < 1 test treats index 0 and -1
                    ' (nothing selected) as missing.
                    findControl = cmbP_PRIZ_CREDITOR
                    Throw New Exception("Необходимо указать Признак лица, которому переходят права (требования) (на которое переводится долг)")
                End If
            Else
                ' Before the cutoff the attribute must stay unset. Index 0 is allowed, so it acts
                ' as the blank entry.
                If cmbP_PRIZ_CREDITOR.SelectedIndex > 0 Then
                    findControl = cmbP_PRIZ_CREDITOR
                    Throw New Exception("Признак лица, которому переходят права (требования) (на которое переводится долг), указывается с 01.10.2022 .")
                End If
            End If

            ' Allows only these combinations. Before the cutoff: basis 6.1.3. From the cutoff:
            ' index 1 with 6.1.3, index 2 with neither basis, or index 3 with 6.1.4. With no
            ' closing date and the base date past the cutoff: index 2. Example: closing date
            ' 15.11.2022, basis 6.1.4, index 1 matches no branch and reaches the throw below.
            If (sD_CLOSE.Length > 0 And FormatDateForEqual(sD_CLOSE) < FormatDateForEqual("01.10.2022") And sO_CLOSE.IndexOf("6.1.3") > -1) _
                Or (
                FormatDateForEqual(sD_CLOSE) >= FormatDateForEqual("01.10.2022") And
                ( (cmbP_PRIZ_CREDITOR.SelectedIndex = 1 And sO_CLOSE.IndexOf("6.1.3") > -1) Or
                (cmbP_PRIZ_CREDITOR.SelectedIndex = 2 And sO_CLOSE.IndexOf("6.1.3") < 0 And sO_CLOSE.IndexOf("6.1.4") < 0) Or
                (cmbP_PRIZ_CREDITOR.SelectedIndex = 3 And sO_CLOSE.IndexOf("6.1.4") > -1) )
                ) _
                Or (sD_CLOSE.Length = 0 And FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022") And cmbP_PRIZ_CREDITOR.SelectedIndex = 2) Then
                'Можно заполнять
            Else
                ' The message lists the three allowed pairings so the user can fix either the
                ' basis or the attribute.
                Throw New Exception("Реквизиты на вкладке 8 могут быть заполнены:" & vbNewLine &
                                    " - при снятии с учета на основании 6.1.3 и указании в признаке лица значения ""резидент"";" & vbNewLine &
                                    " - при снятии с учета на основании 6.1.4 и указании в признаке лица значения ""нерезидент"";" & vbNewLine &
                                    " - при снятии с учета на ином основании и указании в признаке лица значения ""новый кредитор - физическое лицо"".")
            End If
            '==============================================================================================================
            If sD_CLOSE.Length > 0 AndAlso (FormatDateForEqual(sD_CLOSE) < FormatDateForEqual("01.10.2022") _
                Or (FormatDateForEqual(sD_CLOSE) >= FormatDateForEqual("01.10.2022") And cmbP_PRIZ_CREDITOR.SelectedIndex = 1)) Then      'резидент
                ' This block runs only when a closing date exists and it is either before the
                ' cutoff or uses attribute index 1 ("резидент"). Those cases require basis 6.1.3.
                If sO_CLOSE.IndexOf("6.1.3") < 0 Then
                    Throw New Exception("При снятии с учёта до 01.10.2022 г. или с 01.10.2022 г. и указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""резидент"" реквизиты на вкладке 8 могут быть заполнены при снятии с учета на основании 6.1.3.")
                End If

                ' These fields are trimmed, so fields holding only spaces count as empty for the
                ' required-field check, unlike the presence test at the top.
                If tb8_NameR.Text.Trim.Length = 0 Or
                    tb8_OGRN.Text.Trim.Length = 0 Or
                    tb8_DGR.Text.Trim.Length = 0 Or
                    tb8_INN.Text.Trim.Length = 0 Or
                    tbDOCUMENT_DATE.Text.Trim.Length = 0 Or
                    tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then
                    Throw New Exception("При снятии с учета контракта на основании 6.1.3 необходимо заполнить следующие реквизиты на вкладке 8: " & vbNewLine &
                                        "Наименование;" & vbNewLine &
                                        "Основной государственный регистрационный номер;" & vbNewLine &
                                        "Дата внесения записи в государственный реестр;" & vbNewLine &
                                        "ИНН;" & vbNewLine &
                                        "Номер и дата документа, подтверждающего уступку требования или перевод долга по контракту.")
                End If

                ' Within this block, an INN of 10 or 12 characters after trimming passes. For
                ' example, 11 characters fails, and 12 passes.
                If tb8_INN.Text.Trim.Length > 0 AndAlso Not tb8_INN.Text.Trim.Length = 10 And Not tb8_INN.Text.Trim.Length = 12 Then
                    findControl = tb8_INN
                    Throw New Exception("ИНН должен состоять из 10 или 12 символов.")
                End If
            End If
            ' For index 1, address fields must be empty, and this check runs whatever the date is.
            ' Answering Yes clears all eight and validation goes on. Any other answer aborts
            ' silently with focus on tb8_Sub.
            If cmbP_PRIZ_CREDITOR.SelectedIndex = 1 AndAlso (tb8_Sub.Text.Length > 0 Or
                tb8_Region.Text.Length > 0 Or
                tb8_City.Text.Length > 0 Or
                tb8_Punkt.Text.Length > 0 Or
                tb8_Street.Text.Length > 0 Or
                tb8_House.Text.Length > 0 Or
                tb8_Korpus.Text.Length > 0 Or
                tb8_Office.Text.Length > 0) Then
                If Message.Question("При снятии с учёта с 01.10.2022 г. и указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""резидент"" информация адреса Клиента Банка не заполняется.", "Очистить введенную информацию?", Text, True) = Windows.Forms.DialogResult.Yes Then
                    tb8_Sub.Text = ""
                    tb8_Region.Text = ""
                    tb8_City.Text = ""
                    tb8_Punkt.Text = ""
                    tb8_Street.Text = ""
                    tb8_House.Text = ""
                    tb8_Korpus.Text = ""
                    tb8_Office.Text = ""
                Else
                    findControl = tb8_Sub
                    ' The empty message makes the Catch skip the warning, because the question has
                    ' already explained the problem.
                    Throw New Exception("")
                End If
            End If
            ' Index 2 cannot be combined with basis 6.1.3 or 6.1.4. It requires name, INN and the
            ' document fields, but not OGRN or the registry date.
            If cmbP_PRIZ_CREDITOR.SelectedIndex = 2 Then    'новый кредитор - физическое лицо
                If sO_CLOSE.IndexOf("6.1.3") > -1 Or sO_CLOSE.IndexOf("6.1.4") > -1 Then
                    findControl = cmbP_PRIZ_CREDITOR
                    Throw New Exception("При снятии с учета контракта на основании 6.1.3 или 6.1.4 в признаке лица, которому переходят права (требования) (на которое переводится долг), не может быть указано значение ""новый кредитор - физическое лицо"".")
                End If

                ' Trimmed like the resident check, so whitespace-only entries are rejected.
                If tb8_NameR.Text.Trim.Length = 0 Or
                    tb8_INN.Text.Trim.Length = 0 Or
                    tbDOCUMENT_DATE.Text.Trim.Length = 0 Or
                    tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then
                    Throw New Exception("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""новый кредитор - физическое лицо"" необходимо заполнить следующие реквизиты на вкладке 8: " & vbNewLine &
                                        "Наименование;" & vbNewLine &
                                        "ИНН;" & vbNewLine &
                                        "Номер и дата документа, подтверждающего уступку требования или перевод долга по контракту.")
                End If

                ' Only a 12-character INN is accepted here, which is stricter than the 10-or-12
                ' rule above. For example, a 10-character INN passes for index 1 and fails here.
                If tb8_INN.Text.Trim.Length > 0 AndAlso Not tb8_INN.Text.Trim.Length = 12 Then
                    findControl = tb8_INN
                    Throw New Exception("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг) значения ""новый кредитор - физическое лицо"" ИНН должен состоять из 12 символов.")
                End If

                ' Untrimmed lengths are used, so even a space in OGRN or the registry date
                ' triggers the clear prompt.
                If tb8_OGRN.Text.Length > 0 Or tb8_DGR.Text.Length > 0 Then
                    If Message.Question("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""новый кредитор - физическое лицо"" поля Основной государственный регистрационный номер и Дата внесения записи в государственный реестр не заполняются.", "Очистить введенную информацию?", Text, True) = Windows.Forms.DialogResult.Yes Then
                        tb8_OGRN.Text = ""
                        tb8_DGR.Text = ""
                    Else
                        ' Focuses OGRN if it has text, otherwise the registry date field, which
                        ' must be the non-empty one.
                        findControl = If(tb8_OGRN.Text.Length > 0, tb8_OGRN, tb8_DGR)
                        Throw New Exception("")
                    End If
                End If
            End If
            ' Index 3 ("нерезидент") requires basis 6.1.4, forbids address fields (same
            ' clear-or-abort prompt), and requires a country code along with the name and document
            ' fields.
            If cmbP_PRIZ_CREDITOR.SelectedIndex = 3 Then                        'нерезидент
                If sO_CLOSE.IndexOf("6.1.4") < 0 Then
                    Throw New Exception("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""нерезидент"" реквизиты на вкладке 8 могут быть заполнены при снятии с учета на основании 6.1.4.")
                End If
                If (tb8_Sub.Text.Length > 0 Or
                    tb8_Region.Text.Length > 0 Or
                    tb8_City.Text.Length > 0 Or
                    tb8_Punkt.Text.Length > 0 Or
                    tb8_Street.Text.Length > 0 Or
                    tb8_House.Text.Length > 0 Or
                    tb8_Korpus.Text.Length > 0 Or
                    tb8_Office.Text.Length > 0) Then
                    If Message.Question("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""нерезидент"" информация адреса Клиента Банка не заполняется.", "Очистить введенную информацию?", Text, True) = Windows.Forms.DialogResult.Yes Then
                        tb8_Sub.Text = ""
                        tb8_Region.Text = ""
                        tb8_City.Text = ""
                        tb8_Punkt.Text = ""
                        tb8_Street.Text = ""
                        tb8_House.Text = ""
                        tb8_Korpus.Text = ""
                        tb8_Office.Text = ""
                    Else
                        findControl = tb8_Sub
                        Throw New Exception("")
                    End If
                End If

                ' The country code is read from cmbP_KODS.Text without trimming.
                If tb8_NameR.Text.Trim.Length = 0 Or
                    cmbP_KODS.Text.Length = 0 Or
                    tbDOCUMENT_DATE.Text.Trim.Length = 0 Or
                    tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then
                    Throw New Exception("При снятии с учета контракта на основании 6.1.4 необходимо заполнить следующие реквизиты на вкладке 8: " & vbNewLine &
                                        "Наименование;" & vbNewLine &
                                        "Код страны государственной регистрации (места нахождения) нерезидента;" & vbNewLine &
                                        "Номер и дата документа, подтверждающего уступку требования или перевод долга по контракту.")
                End If

            Else
                ' Covers every attribute other than 3, including no selection, so a country code
                ' entered for anyone but a non-resident is rejected.
                If cmbP_KODS.Text.Length > 0 Then
                    Throw New Exception("Код страны государственной регистрации (места нахождения) нерезидента заполняется только при указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""нерезидент"".")
                End If
            End If
        Catch ex As Exception
            ' Empty messages come from declined clear prompts, so only the tab switch and focus
            ' happen for them.
            If Not String.IsNullOrEmpty(ex.Message) Then
                Message.Warning(ex.Message, Text)
            End If
            ' Switches to tab 8 on every failure, so the user sees the fields being checked.
            tabs.SelectedTab = tabResidentDetails_8

            ' Selects the field recorded by the failing check.
            SelectTextInControl(findControl)
            Return False
        End Try

        ' Reached only when every check passed or every clear prompt was accepted.
        Return True
    End Function

#Region "Перевод"
    ''' <summary>
    ''' Opens the transfer dialog in edit mode for the double-clicked grid. Using disposes it once
    ''' the modal call returns.
    ''' </summary>
    Private Sub gridPerevod_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridPerevod.CellDoubleClick
        If gridPerevod.CurrentRow Is Nothing Then Return
        Using frm = New FrmUK_Perevod(Action.Edit, gridPerevod)
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Enables all transfer buttons, then disables what cannot apply. With one row, Up and Down are
    ''' off. On the first row Up is off and on the last row Down is off. For example, 3 rows with
    ''' index 2 current leaves Up on and Down off. With no current row the states are left
    ''' unchanged.
    ''' </summary>
    Private Sub gridPerevod_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles gridPerevod.CurrentCellChanged
        If gridPerevod.CurrentRow Is Nothing Then Return

        btnAddPerevod.Enabled = True
        btnEditPerevod.Enabled = True
        btnRemovePerevod.Enabled = True
        btnUpPerevod.Enabled = True
        btnDownPerevod.Enabled = True

        If gridPerevod.RowCount = 0 Then
            btnEditPereof.Enabled = False
            btnRemovePerevod.Enabled = False
            btnUpPerevod.Enabled = False
            btnDownPerevod.Enabled = False
            Return
        End If

        If gridPerevod.RowCount = 1 Then
            btnUpPerevod.Enabled = False
            btnDownPerevod.Enabled = False
            Return
        End If

        If gridPerevod.CurrentRow.Index = 0 Then
            btnUpPerevod.Enabled = False
        End If
        If gridPerevod.CurrentRow.Index = gridPerevod.RowCount - 1 Then
            btnDownPerevod.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Add needs no current row, so there is no guard here.
    ''' </summary>
    Private Sub btnAddPerevod_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddPerevod.Click
        Using frm = New FrmUK_Perevod(Action.Insert, gridPerevod)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub btnEditPerevod_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditPerevod.Click
        If gridPerevod.CurrentRow Is Nothing Then Return
        Using frm = New FrmUK_Perevod(Action.Edit, gridPerevod)
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Unlike the re-registration and third-party grids, no row ID is recorded before removal. The
    ''' row only leaves the grid.
    ''' </summary>
    Private Sub btnRemovePerevod_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemovePerevod.Click
        If gridPerevod.CurrentRow Is Nothing Then Return
        If Message.Question("Удалить информацию по текущей строке?", "", True) = Windows.Forms.DialogResult.No Then Return

        gridPerevod.RemoveCurrentRow()
    End Sub

    Private Sub btnUpPerevod_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpPerevod.Click
        If gridPerevod.CurrentRow Is Nothing Then Return

        ' Moves the current row by its index, and the Up/Down states are refreshed when the
        ' current cell changes.
        gridPerevod.RowUp(gridPerevod.CurrentRow.Index)
    End Sub

    Private Sub btnDownPerevod_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDownPerevod.Click
        If gridPerevod.CurrentRow Is Nothing Then Return

        gridPerevod.RowDown(gridPerevod.CurrentRow.Index)
    End Sub
#End Region

#Region "Переоформления"
    ''' <summary>
    ''' Clears the pending re-registration deletions before loading new data, so IDs from a previous
    ''' load are not carried into the new one.
    ''' </summary>
    Private Sub FillPereof(DT As DataTable)
        listDeleteMOD_ID.Clear()
        gridPereof.UpdateDataSource(DT)
    End Sub

    Private Function gridPereof_Check() As Boolean
        Return False
    End Function

    Private Sub gridPereof_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridPereof.CellDoubleClick
        If gridPereof.CurrentRow Is Nothing Then Return
        ' Passes the resident and contract IDs, the form name, and the D_UK and D_END text as they
        ' are when the dialog opens.
        Call (New FrmUK_Pereof(Action.Edit, gridPereof, _resident_id, _ps_id, Name, tbD_UK.Text, tbD_END.Text)).ShowDialog()
    End Sub

    ''' <summary>
    ''' This grid has no Up/Down buttons, so only Edit and Remove depend on whether rows exist.
    ''' </summary>
    Private Sub gridPereof_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles gridPereof.CurrentCellChanged
        If gridPereof.CurrentRow Is Nothing Then Return

        btnAddPereof.Enabled = True
        btnEditPereof.Enabled = True
        btnRemovePereof.Enabled = True

        If gridPereof.RowCount = 0 Then
            btnEditPereof.Enabled = False
            btnRemovePereof.Enabled = False
            Return
        End If

    End Sub

    Private Sub btnAddPereof_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddPereof.Click
        ' Insert mode receives the same context as edit: IDs, form name and the two date texts.
        Call (New FrmUK_Pereof(Action.Insert, gridPereof, _resident_id, _ps_id, Name, tbD_UK.Text, tbD_END.Text)).ShowDialog()
    End Sub

    Private Sub btnEditPereof_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditPereof.Click
        If gridPereof.CurrentRow Is Nothing Then Return
        Call (New FrmUK_Pereof(Action.Edit, gridPereof, _resident_id, _ps_id, Name, tbD_UK.Text, tbD_END.Text)).ShowDialog()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, records the row's MOD_ID for deletion when it has one, then removes
    ''' the row from the grid.
    ''' </summary>
    Private Sub btnRemovePereof_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemovePereof.Click
        If gridPereof.CurrentRow Is Nothing Then Return
        If Message.Question("Удалить информацию о внесении изменений по текущей строке?", "", True) = Windows.Forms.DialogResult.No Then Return

        'Удаляемых записей
        Dim _MOD_ID = gridPereof.CurrentRow.Cells("MOD_ID").Value
        ' A DBNull MOD_ID marks a row never saved, so it is simply dropped. The IndexOf test
        ' prevents the same ID from being listed twice.
        If IsDBNull(_MOD_ID) = False AndAlso listDeleteMOD_ID.IndexOf(_MOD_ID) = -1 Then
            listDeleteMOD_ID.Add(_MOD_ID)
        End If

        gridPereof.RemoveCurrentRow()
    End Sub

#End Region

#Region "Tретье лицо"
    ''' <summary>
    ''' Clears the pending third-party deletions before loading, as FillPereof does for its list.
    ''' </summary>
    Private Sub FillThirdParty(DT As DataTable)
        listDeletePS_THIRD_PARTY_ID.Clear()
        gridThirdParty.UpdateDataSource(DT)
    End Sub

    Private Sub gridThirdParty_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridThirdParty.CellDoubleClick
        If gridThirdParty.CurrentRow Is Nothing Then Return
        ' The third-party dialog receives only the resident ID along with the grid.
        Call (New FrmUK_ThirdParty(Action.Edit, gridThirdParty, _resident_id)).ShowDialog()
    End Sub

    ''' <summary>
    ''' Uses the same enable rules as the transfer grid: no Up/Down with one row, no Up on the first
    ''' row and no Down on the last.
    ''' </summary>
    Private Sub gridThirdParty_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles gridThirdParty.CurrentCellChanged
        If gridThirdParty.CurrentRow Is Nothing Then Return

        btnAddThirdParty.Enabled = True
        btnEditThirdParty.Enabled = True
        btnRemoveThirdParty.Enabled = True
        btnUpThirdParty.Enabled = True
        btnDownThirdParty.Enabled = True

        If gridThirdParty.RowCount = 0 Then
            btnEditPereof.Enabled = False
            btnRemoveThirdParty.Enabled = False
            btnUpThirdParty.Enabled = False
            btnDownThirdParty.Enabled = False
            Return
        End If

        If gridThirdParty.RowCount = 1 Then
            btnUpThirdParty.Enabled = False
            btnDownThirdParty.Enabled = False
            Return
        End If

        If gridThirdParty.CurrentRow.Index = 0 Then
            btnUpThirdParty.Enabled = False
        End If
        If gridThirdParty.CurrentRow.Index = gridThirdParty.RowCount - 1 Then
            btnDownThirdParty.Enabled = False
        End If
    End Sub

    Private Sub btnAddThirdParty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddThirdParty.Click
        Using frm = New FrmUK_ThirdParty(Action.Insert, gridThirdParty, _resident_id)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub btnEditThirdParty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditThirdParty.Click
        If gridThirdParty.CurrentRow Is Nothing Then Return
        Using frm = New FrmUK_ThirdParty(Action.Edit, gridThirdParty, _resident_id)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub btnRemoveThirdParty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveThirdParty.Click
        If gridThirdParty.CurrentRow Is Nothing Then Return
        If Message.Question("Удалить информацию о третьем лице по текущей строке?", "", True) = Windows.Forms.DialogResult.No Then Return

        'Удаляемые записи
        Dim _PS_THIRD_PARTY_ID = gridThirdParty.CurrentRow.Cells("PS_THIRD_PARTY_ID").Value
        ' Records only IDs of rows loaded from the database and not already listed. Unsaved rows
        ' have a DBNull ID.
        If IsDBNull(_PS_THIRD_PARTY_ID) = False AndAlso listDeletePS_THIRD_PARTY_ID.IndexOf(_PS_THIRD_PARTY_ID) = -1 Then
            listDeletePS_THIRD_PARTY_ID.Add(_PS_THIRD_PARTY_ID)
        End If

        gridThirdParty.RemoveCurrentRow()
    End Sub

    Private Sub btnUpThirdParty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpThirdParty.Click
        If gridThirdParty.CurrentRow Is Nothing Then Return

        gridThirdParty.RowUp(gridThirdParty.CurrentRow.Index)
    End Sub

    Private Sub btnDownThirdParty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDownThirdParty.Click
        If gridThirdParty.CurrentRow Is Nothing Then Return

        gridThirdParty.RowDown(gridThirdParty.CurrentRow.Index)
    End Sub
#End Region

#Region "Оплата"
    ''' <summary>
    ''' The sum and delete-all buttons need at least one chosen row. The same test is repeated after
    ''' mouse clicks and key presses, because choosing rows changes ChosenRowCount.
    ''' </summary>
    Private Sub FillOplata(DT As DataTable)
        gridOplata.UpdateDataSource(DT)

        If gridOplata.RowCount > 0 AndAlso gridOplata.ChosenRowCount > 0 Then
            btnSumOplata.Enabled = True
            btnDelAllOplata.Enabled = True
        Else
            btnSumOplata.Enabled = False
            btnDelAllOplata.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Type 0 opens FrmOplataD in insert mode. Any other type opens FrmOplata_VBKD with ID 0. The
    ''' grid is re-read afterwards whatever the user did in the dialog.
    ''' </summary>
    Private Sub Oplata_Add(ByVal OPLATA_TYPE As Integer)
        If OPLATA_TYPE = 0 Then
            Using frm = New FrmOplataD(Action.Insert, _resident_id, 0, _ps_id, 0)
                frm.ShowDialog()
            End Using
        Else
            Using frm = New FrmOplata_VBKD(_resident_id, _ps_id, 0)
                frm.ShowDialog()
            End Using
        End If
        ReadOplata()
    End Sub

    Private Sub Oplata_Edit()
        ' Or evaluates both sides, so the access check also runs when there is no row. Either
        ' failing condition stops the edit.
        If gridOplata.CurrentRow Is Nothing Or MDI.IsAccess(MDI.MDIForm.Oplata, User.Access.Update) = False Then Return

        ' Type 1 goes to FrmOplata_VBKD and any other value to FrmOplataD. This matches the type
        ' split used by Oplata_Add and Oplata_Delete.
        If gridOplata.CurrentRow.Cells("OPLATA_TYPE").FormattedValue = 1 Then
            Using frm = New FrmOplata_VBKD(_resident_id, _ps_id, gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue)
                frm.ShowDialog()
            End Using
        Else
            Using frm = New FrmOplataD(Action.Edit, _resident_id, gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue, _ps_id, 0)
                frm.ShowDialog()
            End Using
        End If
        ReadOplata()
    End Sub

    ''' <summary>
    ''' Deletes the payment at once through the static delete of the matching dialog class, and
    ''' nothing is queued until save. The question can be skipped for bulk callers, and isMessageOK
    ''' is passed through. The grid is not refreshed here, so callers must call ReadOplata.
    ''' </summary>
    Private Sub Oplata_Delete(ByVal OPLATA_TYPE As Integer, ByVal OPL_ID As Integer, Optional isQuestion As Boolean = True, Optional isMessageOK As Boolean = True)
        If isQuestion Then
            If Message.Question("Платёж будет удалён без возможности восстановления.", "Вы уверены, что хотите удалить платёж?", "Удаление платежа", True) = Windows.Forms.DialogResult.No Then Return
        End If
        If OPLATA_TYPE = 1 Then
            FrmOplata_VBKD.OPLATA_VBK_DELETE(_resident_id, _ps_id, OPL_ID, isMessageOK)
        Else
            FrmOplataD.OPLATA_DELETE(_resident_id, OPL_ID, isMessageOK)
        End If
    End Sub

    Private Sub gridOplata_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridOplata.CellDoubleClick
        Oplata_Edit()
    End Sub

    Private Sub gridOplata_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles gridOplata.CurrentCellChanged
        ' Button states follow the user's access rights for the payment form on every current-cell
        ' change. Edit and Remove are then turned off when the grid is empty.
        btnAddOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, User.Access.Append)
        btnEditOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, User.Access.Update)
        btnRemoveOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, User.Access.Delete)

        If gridOplata.RowCount = 0 Then
            btnEditOplata.Enabled = False
            btnRemoveOplata.Enabled = False
            Return
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the sum and delete-all states after a click may have changed which rows are
    ''' chosen.
    ''' </summary>
    Private Sub gridOplata_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles gridOplata.CellMouseClick
        If gridOplata.RowCount > 0 AndAlso gridOplata.ChosenRowCount > 0 Then
            btnSumOplata.Enabled = True
            btnDelAllOplata.Enabled = True
        Else
            btnSumOplata.Enabled = False
            btnDelAllOplata.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Repeats the chosen-row test after key presses, which can also change the selection.
    ''' </summary>
    Private Sub gridOplata_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles gridOplata.KeyPress
        If gridOplata.RowCount > 0 AndAlso gridOplata.ChosenRowCount > 0 Then
            btnSumOplata.Enabled = True
            btnDelAllOplata.Enabled = True
        Else
            btnSumOplata.Enabled = False
            btnDelAllOplata.Enabled = False
        End If
    End Sub

    Private Sub btnAddOplata_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddOplata.Click
        ' Opens the menu mnuQuestionOplataPD directly below the button, aligned to its left edge.
        mnuQuestionOplataPD.Show(btnAddOplata, 0, btnAddOplata.Height)
    End Sub

    Private Sub btnEditOplata_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditOplata.Click
        Oplata_Edit()
    End Sub

    Private Sub btnRemoveOplata_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemoveOplata.Click
        If gridOplata.CurrentRow Is Nothing Then Return
        ' The type and ID are taken from the cells' FormattedValue and converted implicitly to
        ' Integer for Oplata_Delete.
        Oplata_Delete(gridOplata.CurrentRow.Cells("OPLATA_TYPE").FormattedValue, gridOplata.CurrentRow.Cells("OPL_ID").FormattedValue)
        ' Reloads the grid, because Oplata_Delete does not refresh it.
        ReadOplata()
    End Sub

    Private Sub btnSumOplata_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSumOplata.Click
        ' Shows the menu cntMnuSum below the button.
        cntMnuSum.Show(btnSumOplata, 0, btnSumOplata.Height)
    End Sub

    Private Sub btnDelAllOplata_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelAllOplata.Click
        ' Passes the payment grid to DocumentsDelete, which handles deletion of the chosen rows.
        DocumentsDelete(gridOplata)
    End Sub
#End Region

#Region "Платёжные документы"
    ''' <summary>
    ''' Splits one table between two grids by PR_N_RAZDEL_VBK: '1' goes to gridPD and '2' to
    ''' gridPD_Dop. The second grid gets DT.Copy, so each filter is set on its own table. Rows with
    ''' any other value show in neither grid.
    ''' </summary>
    Private Sub FillPD(DT As DataTable)
        gridPD.UpdateDataSource(DT)
        gridPD.SetFilter("PR_N_RAZDEL_VBK='1'")

        gridPD_Dop.UpdateDataSource(DT.Copy)
        gridPD_Dop.SetFilter("PR_N_RAZDEL_VBK='2'")

        If gridPD.RowCount > 0 AndAlso gridPD.ChosenRowCount > 0 Then
            btnSumPD.Enabled = True
            btnDelAllPD.Enabled = True
        Else
            btnSumPD.Enabled = False
            btnDelAllPD.Enabled = False
        End If

        If gridPD_Dop.RowCount > 0 AndAlso gridPD_Dop.ChosenRowCount > 0 Then
            btnSumPD_Dop.Enabled = True
            btnDelAll_PD_Dop.Enabled = True
        Else
            btnSumPD_Dop.Enabled = False
            btnDelAll_PD_Dop.Enabled = False
        End If
    End Sub

    Private Sub gridPD_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridPD.CellDoubleClick
        If gridPD.CurrentRow Is Nothing Or MDI.IsAccess(MDI.MDIForm.PD, User.Access.Update) = False Then Return

        ' Main-section rows pass their PD_TYPE and PD_ID to PD_Edit.
        PD_Edit(gridPD.CurrentRow.Cells("PD_TYPE").FormattedValue, gridPD.CurrentRow.Cells("PD_ID").FormattedValue)
    End Sub

    ''' <summary>
    ''' Add, Edit and Remove follow the user's access rights for the payment-document form. Edit and
    ''' Remove are turned off when the grid has no rows.
    ''' </summary>
    Private Sub gridPD_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles gridPD.CurrentCellChanged
        btnAddPD.Enabled = MDI.IsAccess(MDI.MDIForm.PD, User.Access.Append)
        btnEditPD.Enabled = MDI.IsAccess(MDI.MDIForm.PD, User.Access.Update)
        btnRemovePD.Enabled = MDI.IsAccess(MDI.MDIForm.PD, User.Access.Delete)

        If gridPD.RowCount = 0 Then
            btnEditPD.Enabled = False
            btnRemovePD.Enabled = False
            Return
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the sum and delete-all states after a click may have changed which rows are
    ''' chosen.
    ''' </summary>
    Private Sub gridPD_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles gridPD.CellMouseClick
        If gridPD.RowCount > 0 AndAlso gridPD.ChosenRowCount > 0 Then
            btnSumPD.Enabled = True
            btnDelAllPD.Enabled = True
        Else
            btnSumPD.Enabled = False
            btnDelAllPD.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Repeats the chosen-row test after key presses, which can also change the selection.
    ''' </summary>
    Private Sub gridPD_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles gridPD.KeyPress
        If gridPD.RowCount > 0 AndAlso gridPD.ChosenRowCount > 0 Then
            btnSumPD.Enabled = True
            btnDelAllPD.Enabled = True
        Else
            btnSumPD.Enabled = False
            btnDelAllPD.Enabled = False
        End If
    End Sub

    Private Sub gridPD_Dop_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gridPD_Dop.CellDoubleClick
        If gridPD_Dop.CurrentRow Is Nothing Or MDI.IsAccess(MDI.MDIForm.PD, User.Access.Update) = False Then Return

        ' Additional-section rows use the II_PD_TYPE and II_PD_ID columns instead, and reach the
        ' same PD_Edit after the same access check.
        PD_Edit(gridPD_Dop.CurrentRow.Cells("II_PD_TYPE").FormattedValue, gridPD_Dop.CurrentRow.Cells("II_PD_ID").FormattedValue)
    End Sub

#End Region


End Class
