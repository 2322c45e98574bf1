' Saves changes to a contract or its supplementary agreement, and loads the list of foreign
' counterparties for the form. Edit runs Check first, which stops at the first invalid field,
' shows a message and focuses that control. Only when Check passes does Edit execute
' DOGOVOR_UPDATE with the form's values, turning empty text into DBNull through the SqlTextValue,
' SqlDateValue and SqlSumValue helpers. The procedure's first result row carries RC, where 0 means
' success, along with the COMMON_GUID and U_ISB_ID that are written back into the form.
' FillTabIn_PartnerRekvizit fills DS_InPartner and cmbListInPartner in the same row order, so Edit
' can look up PARTNER_ID by the combo's selected index.
Imports BCCAS.Data
Imports System.Data.SqlClient

Partial Public Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is sent unless Check returns True. If the procedure reports a failure, the form
    ''' stays open and its fields are unchanged. An exception from parsing or from the database is
    ''' shown as an error message instead.
    ''' </summary>
    Private Sub Edit()
        Dim ds_resident As New DataSet
        If Check() Then
            ' OrElse short-circuits, so the confirmation box appears only when the selected
            ' contract type code differs from strVidDOG_BeforEdit, and choosing Cancel skips the
            ' save. The combo's selected index is used directly as the row index in DS_VID_KONTR.
            If strVidDOG_BeforEdit = DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex).Item("KOD").ToString.Trim OrElse MsgBox("Вид Контракта был изменён, Вы действительно хотите изменить вид Контракта ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Ok Then
                Dim RC As Integer
                Dim objIN_PART_BANK_ID As Object
                ' The bank combo has one leading entry before the data rows. Index 0, or no
                ' selection (-1), sends DBNull, and index n maps to row n - 1; for example,
                ' SelectedIndex 3 reads row 2.
                If cmbIN_PART_BANKS.SelectedIndex <= 0 Then
                    objIN_PART_BANK_ID = DBNull.Value
                Else
                    objIN_PART_BANK_ID = DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1).Item("IN_PART_BANK_ID")
                End If
                Try
                    ' PRIZ_PROLONG, the F1_R3_G8/G9/G10 flags and CHECK_321P are written into the
                    ' SQL text as NULL or a quoted literal taken from their check boxes. The F2
                    ' columns are always sent as NULL, and @RC is passed as 0 because the outcome
                    ' is read from the returned row.
                    Dim CMD As String = "EXECUTE DOGOVOR_UPDATE @BANK_ID         = @BANK_ID" & _
                                                         ", @RESIDENT_ID     = @RESIDENT_ID" & _
                                                         ", @VID_KONTR       = @VID_KONTR" & _
                                                         ", @PARTNER_ID      = @PARTNER_ID" & _
                                                        ", @IN_PART_BANK_ID = @IN_PART_BANK_ID" & _
                                                         ",  @N_KONTR         = @N_KONTR" & _
                                                         ", @D_KONTR         = @D_KONTR" & _
                                                         ", @PRIZ_PROLONG    = " & IIf(Not chkPRIZ_PROLONG.Checked, "NULL", "'*'") & _
                                                         "," & " @N_DOPSOGL       = @N_DOPSOGL" & _
                                                         "," & " @D_DOPSOGL       = @D_DOPSOGL" & _
                                                         "," & " @KVALK	        = @KVALK," & _
                                                         " @SUMK	        = @SUMK," & _
                                                         " @D_BEGIN         = @D_BEGIN," & _
                                                         " @D_END           = @D_END," & _
                                                         " @R3_G7           = @R3_G7," & _
                                                         " @F1_R3_G8        = " & IIf(Not tbF1_R3_G8.Checked, "NULL", "'X'") & "," & _
                                                         " @F1_R3_G9        = " & IIf(Not chkF1_R3_G9.Checked, "NULL", "'X'") & "," & _
                                                         " @F1_R3_G10       = " & IIf(Not chkF1_R3_G10.Checked, "NULL", "'X'") & "," & _
                                                         " @F2_R3_G8        = NULL," & _
                                                         " @F2_R3_G9        = NULL," & _
                                                         " @F2_R3_G10       = NULL," & _
                                                         " @VID_USLUG       = @VID_USLUG," & _
                                                         " @KONTR_SROK      = @KONTR_SROK," & _
                                                         " @CHECK_321P      = " & IIf(Not chkCHECK_321P.Checked, "NULL", "'X'") & "," & _
                                                         " @UID			    = @UID," & _
                                                         " @PRIM            = @PRIM," & _
                                                         " @PRIM_PREDMET    = @PRIM_PREDMET," & _
                                                         " @PRIM_FIO_OTV    = @PRIM_FIO_OTV," & _
                                                         " @DOG_ID          = @DOG_ID," & _
                                                         " @DOG_NPP         = @DOG_NPP," & _
                                                         " @COMMON_GUID     = @COMMON_GUID," & _
                                                         " @U_ISB_ID        = @U_ISB_ID," & _
                                                         " @RC              = 0"

                    ' The adapter runs the EXECUTE so that the procedure's result set lands in
                    ' ds_resident.
                    Dim dA As New SqlDataAdapter(CMD, gConString)
                    dA.SelectCommand.CommandTimeout = gCommandTimeout
                    With dA.SelectCommand.Parameters
                        .AddWithValue("@BANK_ID", gBANK_ID)
                        .AddWithValue("@RESIDENT_ID", _resident_id)
                        .Add("@VID_KONTR", SqlDbType.VarChar).Value = DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex).Item("KOD").ToString.Trim
                        ' FillTabIn_PartnerRekvizit filled cmbListInPartner in the same order as
                        ' DS_InPartner, so the combo's selected index is also the row index.
                        .AddWithValue("@PARTNER_ID", DS_InPartner.Tables(0).Rows(cmbListInPartner.SelectedIndex).Item("PARTNER_ID"))
                        .AddWithValue("@IN_PART_BANK_ID", objIN_PART_BANK_ID)
                        .Add("@N_KONTR", SqlDbType.VarChar).Value = Trim(tbN_KONTR.Text)
                        ' SqlDateValue and SqlSumValue convert with CDate and CDec, so text they
                        ' cannot parse throws and ends in the Catch below with nothing sent.
                        .AddWithValue("@D_KONTR", SqlDateValue(tbD_KONTR.Text.Trim))
                        .Add("@N_DOPSOGL", SqlDbType.VarChar).Value = SqlTextValue(tbN_DOPSOGL.Text.Trim)
                        .AddWithValue("@D_DOPSOGL", SqlDateValue(tbD_DOPSOGL.Text.Trim))
                        .Add("@KVALK", SqlDbType.VarChar).Value = Trim(cmbKVALK.Text)
                        .AddWithValue("@SUMK", SqlSumValue(tbSUMK.Text.Trim))
                        .AddWithValue("@D_BEGIN", SqlDateValue(tbD_BEGIN.Text.Trim))
                        .AddWithValue("@D_END", SqlDateValue(tbD_END.Text.Trim))
                        .AddWithValue("@R3_G7", SqlSumValue(Trim(tbR3_G7.Text)))
                        .Add("@VID_USLUG", SqlDbType.VarChar).Value = SqlTextValue(cmbVID_USLUG.Text.Trim)
                        .Add("@KONTR_SROK", SqlDbType.VarChar).Value = SqlTextValue(cmbKONTR_SROK.Text.Trim)
                        .AddWithValue("@UID", BCCAS.Current.User.UID)
                        .Add("@PRIM", SqlDbType.VarChar).Value = SqlTextValue(tbPRIM.Text.Trim)
                        .Add("@PRIM_PREDMET", SqlDbType.VarChar).Value = SqlTextValue(tbPRIM_PREDMET.Text.Trim)
                        .Add("@PRIM_FIO_OTV", SqlDbType.VarChar).Value = SqlTextValue(tbPRIM_FIO_OTV.Text.Trim)
                        .AddWithValue("@DOG_ID", _dog_id)
                        .AddWithValue("@DOG_NPP", _dog_npp)
                        .Add("@COMMON_GUID", SqlDbType.VarChar).Value = SqlTextValue(tbCOMMON_GUID.Text.Trim)
                        .Add("@U_ISB_ID", SqlDbType.VarChar).Value = SqlTextValue(tbU_ISB_ID.Text.Trim)
                    End With
                    dA.Fill(ds_resident)
                    ' Only the first row of the first table is read. RC 0 means the update
                    ' succeeded; any other value comes with ERR_MSG in the same row.
                    RC = ds_resident.Tables(0).Rows(0).Item("RC")
                    If RC = 0 Then
                        ' The other counterparties are saved only after the contract row itself
                        ' has been accepted.
                        DOGOVOR_IN_PART_SAVE()
                        ' The identifiers returned by the procedure are copied into the text
                        ' boxes, which Edit reads as parameters on its next run.
                        tbCOMMON_GUID.Text = ds_resident.Tables(0).Rows(0).Item("COMMON_GUID").ToString
                        tbU_ISB_ID.Text = ds_resident.Tables(0).Rows(0).Item("U_ISB_ID").ToString
                        MDI.EditDocument(MDI.MDIForm.Dogovor)
                        ' The wording depends on whether a supplementary agreement number is
                        ' filled in.
                        BCCAS.Message.Information(IIf(tbN_DOPSOGL.Text.Trim.Length = 0, "Контракт изменён.", "Дополнительное соглашение к контракту изменено."), Me.Text)
                        ' The saved type becomes the new baseline, so the next Edit does not ask
                        ' again about the same change.
                        strVidDOG_BeforEdit = DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex).Item("KOD").ToString.Trim
                    Else
                        BCCAS.Message.Error(ds_resident.Tables(0).Rows(0).Item("ERR_MSG").ToString, Me.Text)
                        ' Exit Sub leaves the form as it was, and the Finally block still closes
                        ' the connection.
                        Exit Sub
                    End If
                    TabPS_Contract.SelectedTab = TabContractRekvizit
                    cmbKodContract.Focus()
                    ' A form opened from another form closes itself after a successful save.
                    If PrAddFromOtherForm Then Me.Close()
                Catch ex As Exception
                    BCCAS.Message.Error("Ошибка при изменении " & IIf(tbN_DOPSOGL.Text.Trim.Length = 0, "контракта", "дополнительного соглашения к контракту."), ex, Me.Text)
                Finally
                    ' This runs on success, on failure and on early exit alike.
                    gConString.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Callers trim first, so whitespace-only input is also sent as DBNull. Any other text passes
    ''' through unchanged.
    ''' </summary>
    Private Shared Function SqlTextValue(ByVal Value As String) As Object
        If Value.Length = 0 Then Return DBNull.Value
        Return Value
    End Function

    ''' <summary>
    ''' Empty text becomes DBNull. Otherwise CDate parses with the current culture and throws on
    ''' text it cannot read, and Edit catches that.
    ''' </summary>
    Private Shared Function SqlDateValue(ByVal Value As String) As Object
        If Value.Length = 0 Then Return DBNull.Value
        Return CDate(Value)
    End Function

    ''' <summary>
    ''' The empty rule is the same as in SqlTextValue. Non-empty text goes through CDec; for
    ''' example, "1500,50" becomes 1500.5 in a culture whose decimal separator is a comma, and
    ''' unparseable text throws.
    ''' </summary>
    Private Shared Function SqlSumValue(ByVal Value As String) As Object
        If Value.Length = 0 Then Return DBNull.Value
        Return CDec(Value)
    End Function

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure. That failure beeps or shows a
    ''' message, switches to the relevant tab where needed and focuses the offending control. Check
    ''' is set to False up front, so every Exit Function returns False, and only reaching the end
    ''' returns True.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        If cmbKodContract.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Вид контракта (договора).", MsgBoxStyle.Exclamation, Me.Text)
            cmbKodContract.Focus()
            Return False
        End If

        ' And evaluates both sides, so CountPS_For_DOGOVOR is called even when the type test is
        ' False. The save is refused when the selected type satisfies IsDogovorOtherType and the
        ' count call also yields True.
        If IsDogovorOtherType(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex).Item("KOD").ToString.Trim) And CountPS_For_DOGOVOR(_resident_id, _dog_id, 0) Then
            Beep()
            MsgBox("Тип контракта (доп. соглашения), по которому оформлен ПС, может быть 1, 2, 3, 4, 9.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            cmbKodContract.Focus()
            Return False
        End If

        If cmbListInPartner.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Иностранный контрагент.", MsgBoxStyle.Exclamation, Me.Text)
            cmbListInPartner.Focus()
            Return False
        End If

        If tbN_KONTR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует номер Контракта.", MsgBoxStyle.Exclamation, Me.Text)
            tbN_KONTR.Focus()
            Return False
        End If

        If tbD_KONTR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует дата Контракта.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_KONTR.Focus()
            Return False
        End If

        ' Both dates pass through FormatDateForEqual before the comparison, with today formatted
        ' as dd.MM.yyyy, so a contract date later than today is rejected.
        If FormatDateForEqual(tbD_KONTR.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата Контракта должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_KONTR.Focus()
            Return False
        End If

        ' This check and the next require the supplementary agreement's number and date to be
        ' filled in together or both left empty.
        If tbD_DOPSOGL.Text.Trim.Length > 0 And tbN_DOPSOGL.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Номер дополнительного соглашения.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            tbN_DOPSOGL.Focus()
            Return False
        End If

        If tbD_DOPSOGL.Text.Trim.Length = 0 And tbN_DOPSOGL.Text.Trim.Length > 0 Then
            Beep()
            MsgBox("Отсутствует Дата дополнительного соглашения.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            tbD_DOPSOGL.Focus()
            Return False
        End If

        If tbD_DOPSOGL.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_DOPSOGL.Text.Trim) > FormatDateForEqual(Format(Date.Now, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата дополнительного соглашения должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            tbD_DOPSOGL.Focus()
            Return False
        End If

        ' An agreement dated before its contract is rejected, while equal dates pass.
        If tbD_DOPSOGL.Text.Trim.Length > 0 And tbD_KONTR.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_DOPSOGL.Text.Trim) < FormatDateForEqual(tbD_KONTR.Text.Trim) Then
            Beep()
            MsgBox("Дата доп.соглашения должна быть не меньше даты Контракта.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            tbD_DOPSOGL.Focus()
            Return False
        End If

        'проверка: поле <Код валюты цены Контракта> должно быть заполнено.
        If cmbKVALK.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            cmbKVALK.Focus()
            Return False
        End If

        'проверка: поле <Наименование валюты цены Контракта> должно быть заполнено.
        If tbNameValw.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            cmbKVALK.Focus()
            Return False
        End If

        ' An empty sum fails, but 0 is accepted, as the message instructs for when the amount
        ' cannot be determined.
        If tbSUMK.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует сумма Контракта. При невозможности определения суммы Контракта, проставляется 0.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            tbSUMK.Focus()
            Return False
        End If

        ' The end date is required unless the selected type satisfies IsDogovorOtherType.
        If tbD_END.Text.Trim.Length = 0 And Not IsDogovorOtherType(DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex).Item("KOD").ToString.Trim) Then
            Beep()
            MsgBox("Отсутствует дата завершения исполнения обязательств по Контракту.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Contract.SelectedTab = TabContractRekvizit
            tbD_END.Focus()
            Return False
        End If

        ' When filled, R3_G7 must parse as a number above zero. "0" and "-5" fail, and so does any
        ' text CDbl rejects.
        If tbR3_G7.Text.Trim.Length <> 0 Then
            Try
                If CDbl(tbR3_G7.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Contract.SelectedTab = TabContractRekvizit
                    tbR3_G7.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                ' Text that CDbl cannot parse fails the check with the same message.
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Contract.SelectedTab = TabContractRekvizit
                tbR3_G7.Focus()
                Exit Function
            End Try
        End If

        ' The term field accepts the codes НДАН, СВТР and 0000 in any letter case, or otherwise a
        ' positive whole number. For example, "12" passes, while "0", "00" and "1.5" fail because
        ' Convert.ToInt32 either gives zero or throws.
        If cmbKONTR_SROK.Text.Trim.Length > 0 Then
            Dim Text As String = cmbKONTR_SROK.Text.Trim.ToUpper
            If Text <> "НДАН" _
                AndAlso Text <> "СВТР" _
                AndAlso Text <> "0000" Then
                Try
                    If Convert.ToInt32(cmbKONTR_SROK.Text.Trim) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение.", MsgBoxStyle.Exclamation, Me.Text)
                        TabPS_Contract.SelectedTab = TabContractRekvizit
                        cmbKONTR_SROK.Focus()
                        Exit Function
                    End If

                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Contract.SelectedTab = TabContractRekvizit
                    cmbKONTR_SROK.Focus()
                    Exit Function
                End Try
            End If
        End If

        ' When a term date is filled in but no term code, CalcDATE_KONTR_SROK is called. This step
        ' never fails the check.
        If tbDATE_KONTR_SROK.Text.Trim.Length > 0 And cmbKONTR_SROK.Text.Trim.Length = 0 Then
            Call CalcDATE_KONTR_SROK()
        End If

        'проверка: иностранный контрагент не должен дублироваться в списке других иностранных контрагентов.
        If gridPartners.Tag.ToString.Length > 0 AndAlso gridPartners.RowCount > 0 Then
            For Each Row As DataGridViewRow In gridPartners.Rows
                If Row.Cells("PARTNER_ID").Value.ToString = gridPartners.Tag.ToString Then
                    BCCAS.Message.Information("Дублирование информации основного иностранного контрагента в списке других иностранных контрагентов.", Me.Text)
                    TabPS_Contract.SelectedTab = TabIn_PartnerRekvizit
                    Exit Function
                End If
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reloads the counterparties for gBANK_ID and _resident_id. The combo and DataSet are cleared
    ''' first, so after an error they hold at most what was loaded before it, and the error is shown
    ''' through MsgError.
    ''' </summary>
    Private Sub FillTabIn_PartnerRekvizit()
        Try

            Dim dA As SqlClient.SqlDataAdapter           'Объявляем адаптер
            Dim i As Integer

            Me.cmbListInPartner.Items.Clear()
            DS_InPartner.Clear()
            ' The IDs go into the EXECUTE text as their ToString values, not as parameters.
            Dim CMD As String = "EXECUTE IN_PART_SELECT @BANK_ID     = " & gBANK_ID.ToString & " , @RESIDENT_ID = " & _resident_id.ToString

            dA = New SqlClient.SqlDataAdapter(CMD, gConString)
            dA.SelectCommand.CommandTimeout = gCommandTimeout
            dA.Fill(DS_InPartner, "IN_PART")

            If DS_InPartner.Tables(0).Rows.Count > 0 Then
                ' Items are added in row order, so combo index i matches DS_InPartner row i, which
                ' Edit relies on when reading PARTNER_ID.
                For i = 0 To DS_InPartner.Tables(0).Rows.Count - 1
                    cmbListInPartner.Items.Add(Trim(DS_InPartner.Tables(0).Rows(i).Item("NAMEP")))
                Next
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы IN_PART." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
End Class
