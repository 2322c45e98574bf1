' Checks and splits the "Примечание для ВБК" note for the FrmPDD form, filters typed sums and
' dates, rebuilds the note when the FTS letter fields change, retitles labels from the KODD code,
' and fills the third-party representative fields. CheckPrimVBK sends the trimmed note to a stored
' procedure, gets back a reduced note plus one flag per detected fragment, and, if the user
' agrees, moves those fragments into their own controls. The FTS letter handlers all end by
' calling MakePrimVBK, so the note follows the letter controls.
Imports System.ComponentModel

Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form

#Region "Переменные"
#End Region

#Region "Процедуры и функции"
    ''' <summary>
    ''' Nothing except the trimming changes when the procedure fails or the user answers anything
    ''' other than Yes. Each output flag that comes back non-null marks one kind of fragment the
    ''' procedure found in the note.
    ''' </summary>
    Private Sub CheckPrimVBK()
        tbPRIM_VBK.Text = tbPRIM_VBK.Text.Trim

        Dim drv As String = ""

        ' cmbPS takes priority over strVID_KONTR. If both are empty, @UK_TYPE is sent as an empty
        ' string.
        If cmbPS.Text.Length > 0 Then
            ' Takes the single character at index 19, so a non-empty cmbPS text must have at least
            ' 20 characters, or Substring throws.
            drv = cmbPS.Text.Substring(19, 1)
        ElseIf strVID_KONTR.Length > 0 Then
            drv = strVID_KONTR
        End If

        Dim cm As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_PRIM_VBK_SPLIT", CommandType.StoredProcedure)
        With cm.Parameters
            .AddWithValue("@KODD", cmbKODD.Text)
            .AddWithValue("@UK_TYPE", drv)
            ' The section flag is "2" only for the exact text "III.II". Any other text, including
            ' empty, gives "1".
            .AddWithValue("@PR_N_RAZDEL_VBK", If(tbPR_N_RAZDEL_VBK.Text = "III.II", "2", "1"))
            ' The procedure both reads the note and returns it with the recognised fragments
            ' removed. That returned value is copied back to tbPRIM_VBK only after the user's
            ' consent.
            .AddWithValue("@PRIM_VBK", tbPRIM_VBK.Text).Direction = ParameterDirection.InputOutput
            .Add("@PR_911", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_134", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_DU", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR1_DU", SqlDbType.Char, 2).Direction = ParameterDirection.Output
            .Add("@VEKSEL", SqlDbType.VarChar, 500).Direction = ParameterDirection.Output
            .Add("@PR_PROC_PLAT", SqlDbType.Char, 1).Direction = ParameterDirection.Output
            .Add("@PR_NEVOZVR", SqlDbType.Char, 1).Direction = ParameterDirection.Output
        End With
        Dim res As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cm)
        ' On failure the error is shown and the method returns before any flag is read.
        If res.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при проверке корректного заполнения примечания.", res.Error, Me.Text)
            Exit Sub
        End If

        Dim DU As String = ""
        ' The block runs when at least one of PR_DU and PR1_DU is non-null. For example, only
        ' PR1_DU set gives a text starting "Информация о признаке завышения…". With both set, the
        ' second phrase is joined with " и …".
        If Not (IsDBNull(cm.Parameters("@PR_DU").Value) And IsDBNull(cm.Parameters("@PR1_DU").Value)) Then
            If Not IsDBNull(cm.Parameters("@PR_DU").Value) Then
                DU = "Информация о признаке особенностей учёта информации по ДТ"
            End If
            If Not IsDBNull(cm.Parameters("@PR1_DU").Value) Then
                DU = DU + If(DU.Length = 0,
                            "Информация о признаке завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости",
                            " и признаке завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости")
            End If
            ' These two flags have no control of their own. Their text is only announced here and
            ' leaves the note through the returned @PRIM_VBK.
            DU = DU & " может быть получена исключительно при загрузке из ФТС России." & vbCrLf &
                "Данная информация будет исключена из поля ""Примечание для ВБК""."
        End If

        Dim sInfo As String = ""
        ' The block runs when any of the five flags is non-null. Each bullet appears only for its
        ' own non-null flag, with the bill (вексель) line first.
        If Not (IsDBNull(cm.Parameters("@PR_911").Value) And IsDBNull(cm.Parameters("@PR_134").Value) And IsDBNull(cm.Parameters("@VEKSEL").Value) And
                IsDBNull(cm.Parameters("@PR_PROC_PLAT").Value) And IsDBNull(cm.Parameters("@PR_NEVOZVR").Value)) Then
            sInfo = "Внимание!" & vbCrLf & vbCrLf &
                "Следующая информация должна быть отражена в соответсвующих полях:" & vbCrLf &
                         If(Not IsDBNull(cm.Parameters("@VEKSEL").Value), " - Информация о векселе;" & vbCrLf, "") &
                         If(Not IsDBNull(cm.Parameters("@PR_911").Value), " - Оформление на основании 138-И пункта 9.1.1 / 181-И пункта 8.1.1;" & vbCrLf, "") &
                         If(Not IsDBNull(cm.Parameters("@PR_134").Value), " - Оформление на основании 138-И пункта 13.4 / 181-И 11.3;" & vbCrLf, "") &
                         If(Not IsDBNull(cm.Parameters("@PR_PROC_PLAT").Value), " - Признак «П», отображаемый в поле ""Итоговое примечание для ВБК"", устанавливается в разделе ""2. Дополнительная информация"" в поле ""Исполнение обязательств в счёт процентных платежей (признак «П»)"";" & vbCrLf, "") &
                         If(Not IsDBNull(cm.Parameters("@PR_NEVOZVR").Value), " - Признак невозврата (признак «Ф»).", "")
        End If

        ' The question shows the DU text, then sInfo after a line break. The prompt mentions
        ' moving data to fields only when sInfo is non-empty.
        If DU.Length > 0 Or sInfo.Length > 0 Then
            If BCCAS.Message.Question("В поле ""Примечание для ВБК"" содержится избыточная информация." & vbCrLf & vbCrLf &
                                 If(DU.Length > 0, DU & If(sInfo.Length > 0, vbCrLf & sInfo, ""), sInfo),
                                If(sInfo.Length > 0, "Исключить избыточную информацию из поля ""Примечание для ВБК"" и отразить в соответствующих полях?",
                                "Исключить избыточную информацию из поля ""Примечание для ВБК""?"),
                          "Проверка примечания для ВБК", True) = DialogResult.Yes Then

                ' Controls are only filled, never cleared. A box that is already checked stays
                ' checked, and a non-empty tbVEKSEL keeps its text, so the procedure's bill value
                ' is dropped.
                If Not IsDBNull(cm.Parameters("@PR_911").Value) Then
                    If Not chkPR_911.Checked Then chkPR_911.Checked = True
                End If
                If Not IsDBNull(cm.Parameters("@PR_134").Value) Then
                    If Not chkPR_134.Checked Then chkPR_134.Checked = True
                End If
                If Not IsDBNull(cm.Parameters("@VEKSEL").Value) Then
                    If tbVEKSEL.Text.Length = 0 Then tbVEKSEL.Text = cm.Parameters("@VEKSEL").Value.ToString
                End If
                If Not IsDBNull(cm.Parameters("@PR_PROC_PLAT").Value) Then
                    If Not chkPR_PROC_PLAT.Checked Then chkPR_PROC_PLAT.Checked = True
                End If
                If Not IsDBNull(cm.Parameters("@PR_NEVOZVR").Value) Then
                    If Not chkPR_NEVOZVR.Checked Then chkPR_NEVOZVR.Checked = True
                End If

                ' The note is replaced last, after the fragments have been placed in their fields.
                tbPRIM_VBK.Text = cm.Parameters("@PRIM_VBK").Value.ToString
            End If
        End If
    End Sub
#End Region

#Region "Стоимость работ, оказанных (выполненных) иностранным лицом"
    ''' <summary>
    ''' Every change of each of the four sum boxes goes through Common.FiltrInputSum.
    ''' </summary>
    Private Sub tbSUM1_265FZ_TextChanged(sender As Object, e As EventArgs) Handles tbSUM1_265FZ.TextChanged
        Common.FiltrInputSum(tbSUM1_265FZ)
    End Sub
    Private Sub tbSUM1_N_265FZ_TextChanged(sender As Object, e As EventArgs) Handles tbSUM1_N_265FZ.TextChanged
        Common.FiltrInputSum(tbSUM1_N_265FZ)
    End Sub
    Private Sub tbSUM2_265FZ_TextChanged(sender As Object, e As EventArgs) Handles tbSUM2_265FZ.TextChanged
        Common.FiltrInputSum(tbSUM2_265FZ)
    End Sub
    Private Sub tbSUM2_N_265FZ_TextChanged(sender As Object, e As EventArgs) Handles tbSUM2_N_265FZ.TextChanged
        Common.FiltrInputSum(tbSUM2_N_265FZ)
    End Sub
#End Region

#Region "Вкладка ""Информация по номеру ГТД в базе спарвочников"""
    Private Sub tbSPR_GUID_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSPR_GUID.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbU_ISB_ID.Focus()
        End If
    End Sub
    ''' <summary>
    ''' A number that is empty or only whitespace clears and disables the GUID box, so a GUID cannot
    ''' remain without a certificate number.
    ''' </summary>
    Private Sub cmbNumberSpravki_TextChanged(sender As Object, e As EventArgs) Handles cmbNumberSpravki.TextChanged
        If String.IsNullOrWhiteSpace(cmbNumberSpravki.Text) Then
            tbSPR_GUID.Text = ""
            tbSPR_GUID.Enabled = False
        Else
            tbSPR_GUID.Enabled = True
        End If
    End Sub
#End Region

#Region " Вкладка ""Дополнительная информация ДТ"" "
    Private Sub tbFTS_LETTER_DATE_TextChanged(sender As Object, e As EventArgs) Handles tbFTS_LETTER_DATE.TextChanged
        Common.FiltrInputDate(tbFTS_LETTER_DATE)
    End Sub
    ''' <summary>
    ''' Setting Cancel keeps focus on an invalid date, but MakePrimVBK is still called in either
    ''' case.
    ''' </summary>
    Private Sub tbFTS_LETTER_DATE_Validating(sender As Object, e As CancelEventArgs) Handles tbFTS_LETTER_DATE.Validating
        If Not Common.FormatInputDateWithValidating(sender) Then e.Cancel = True

        MakePrimVBK()
    End Sub
    ''' <summary>
    ''' Unchecking clears the number and date before MakePrimVBK runs, so the rebuilt note no longer
    ''' carries the letter details.
    ''' </summary>
    Private Sub chkFTS_LETTER_CheckedChanged(sender As Object, e As EventArgs) Handles chkPR_FTS_LETTER.CheckedChanged
        lbFTS_LETTER_NUMBER.Enabled = chkPR_FTS_LETTER.Checked
        lbFTS_LETTER_DATE.Enabled = chkPR_FTS_LETTER.Checked
        tbFTS_LETTER_NUMBER.Enabled = chkPR_FTS_LETTER.Checked
        tbFTS_LETTER_DATE.Enabled = chkPR_FTS_LETTER.Checked
        If chkPR_FTS_LETTER.Checked = False Then
            tbFTS_LETTER_NUMBER.Text = ""
            tbFTS_LETTER_DATE.Text = ""
        End If

        MakePrimVBK()
    End Sub
    Private Sub tbFTS_LETTER_NUMBER_Validating(sender As Object, e As CancelEventArgs) Handles tbFTS_LETTER_NUMBER.Validating
        MakePrimVBK()
    End Sub
#End Region

#Region " Вкладка ""Основные сведения контрагента экспортера/производителя"" "
    Private Sub TunerFTSText()
        ' f is True only for KODD exactly "22_3" or "22_4". The 1/0 result is converted to
        ' Boolean. Example: "22_3" gives "4. Информация Статформы", and any other code gives "4.
        ' Информация ДТ".
        Dim f As Boolean = If(cmbKODD.Text.Length > 0 AndAlso
                              (cmbKODD.Text = "22_3" Or cmbKODD.Text = "22_4"),
                              1, 0)

        tabDT_Info.Text = $"4. Информация {If(f, "Статформы", "ДТ")}"
        gbFTS_Load.Text = $"Информация о загрузке {If(f, "Статформы", "ДТ")} из ФТС России"

        btnShowGTD.Text = $"Детализация {If(f, "Статформы", "ДТ")}"

        lbKOR_GTD.Text = $"Признак корректировки {If(f, "Статформы", "ДТ")}"
        lbN_KOR_GTD.Text = $"Номер корректировки {If(f, "Статформы", "ДТ")}"

        ' This label uses the prepositional form "Статформе" rather than "Статформы".
        lbPRIM_VBK_GR12.Text = $"Дополнительная информация по {If(f, "Статформе", "ДТ")} (графа 12 в разделе III ВБК)"
    End Sub
#End Region

#Region "Стороннее лицо"
#Region "Представитель стороннего лица"
    ''' <summary>
    ''' Выбор представителя стороннего лица
    ''' </summary>
    Private Sub cmbTHIRD_PARTY_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTHIRD_PARTY.SelectedValueChanged
        ' A SelectedValue of Nothing is treated as -1, so having no selection and the value -1
        ' both clear the three boxes.
        If (If(cmbTHIRD_PARTY.SelectedValue, -1)) = -1 Then
            tbTHIRD_PARTY_KODS.Text = ""
            tbTHIRD_PARTY_KODS_NAME.Text = ""
            tbTHIRD_PARTY_INN.Text = ""
        Else
            ' The items must be DataRowView rows with KODS, KODS_NAME and INN columns.
            tbTHIRD_PARTY_KODS.Text = CType(cmbTHIRD_PARTY.SelectedItem, Data.DataRowView).Item("KODS").ToString
            tbTHIRD_PARTY_KODS_NAME.Text = CType(cmbTHIRD_PARTY.SelectedItem, Data.DataRowView).Item("KODS_NAME").ToString
            tbTHIRD_PARTY_INN.Text = CType(cmbTHIRD_PARTY.SelectedItem, Data.DataRowView).Item("INN").ToString
        End If
    End Sub
    Private Sub cmbTHIRD_PARTY_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbTHIRD_PARTY.KeyPress
        ' Marks the Enter character as handled here, while KeyDown does the actual navigation.
        If CStr(e.KeyChar) = ChrW(13) Then e.Handled = True
    End Sub
    Private Sub cmbTHIRD_PARTY_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTHIRD_PARTY.KeyDown
        ' Enter jumps to the reference-info tab and puts focus on the certificate number combo.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TabSPR_CONFIRM.SelectedTab = TabSprInfo
            cmbNumberSpravki.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Поиск нужной записи в комбобоксе Представитель стороннего лица
    ''' </summary>
    Private Sub btnFindThirdParty_Click(sender As Object, e As EventArgs) Handles btnFindThirdParty.Click
        ELSANOR.REFRESH.FindInCmb(cmbTHIRD_PARTY, True, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Добавление нового представителя стороннего лица
    ''' </summary>
    Private Sub btnAddThirdParty_Click(sender As Object, e As EventArgs) Handles btnAddThirdParty.Click
        ' The dialog opens in insert mode for _resident_id, and Using disposes it after ShowDialog
        ' returns.
        Using fet As New FrmEDIT_THIRD_PARTY(Action.Insert, _resident_id, 0)
            fet.ShowDialog()
            ' A NewThirdPartyID of 0 means no representative was created, so FillTabThird_Party is
            ' called only with a non-zero new id.
            If (fet.NewThirdPartyID <> 0) Then FillTabThird_Party(fet.NewThirdPartyID)
        End Using
    End Sub
#End Region

#End Region
End Class
