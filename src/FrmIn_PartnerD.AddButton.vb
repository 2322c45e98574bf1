' Saves a foreign partner entered on this form by calling a stored procedure: IN_PART_INSERT when
' the form is in Add mode, IN_PART_UPDATE otherwise. Each trimmed form field goes into a
' parameter, and the procedure reports its outcome in the @RC output parameter. Known nonzero
' codes show a message and stop, and some also switch to the tab holding the bad field. Code 0
' tells the MDI parent about the new or changed record. The shared connection gConString is opened
' for each call and closed in Finally, so an exception cannot leave it open.
Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class FrmIn_PartnerD
    Inherits System.Windows.Forms.Form

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        ' A new command is built on every click, so parameters never pile up between saves.
        Dim cmdToExecute As New SqlCommand
        Dim ReturnValue As Integer

        ' When Check() returns False, nothing is sent to the database and the form stays as it is.
        If Check() = False Then
            Exit Sub
        End If

        If _userOperation = Action.Add Then
            ' A bank client must be chosen before a partner can be added under it. A zero or
            ' negative id means none was picked.
            If _resident_id <= 0 Then
                MsgError("Выберите Клиента Банка.", Me.Text)
                Exit Sub
            End If

            Try
                With cmdToExecute
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "IN_PART_INSERT"
                    ' gConString is a shared connection opened here and closed both after
                    ' execution and in Finally. The Finally close covers the path where
                    ' ExecuteNonQuery throws; closing an already closed SqlConnection does
                    ' nothing.
                    .Connection = gConString
                    gConString.Open()
                    .CommandTimeout = gCommandTimeout

                    .Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
                    .Parameters.Add(New SqlParameter("@RESIDENT_ID", _resident_id))

                    ' Every text field is trimmed and passed through MakeSqlCommandParameter with
                    ' a type label, "String" or "Date". Date-like fields such as DGR, VD03, VD06,
                    ' VD07, MC_02, MC_03 and GR0 use "Date".
                    .Parameters.Add(New SqlParameter("@NAMEP", MakeSqlCommandParameter(TxtName.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@KODS", MakeSqlCommandParameter(CmbCountry.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@INN", MakeSqlCommandParameter(tbINN.Text.Trim, "String")))

                    ' An empty type combo sends NULL. Otherwise the selected row of
                    ' DS_TypeInPartner supplies TYPE. The -1 offset means combo item 3 reads table
                    ' row 2, so the combo holds one leading item that has no row in the table.
                    If cmbTYPE.Text.Trim.Length > 0 Then
                        .Parameters.Add(New SqlParameter("@TYPE", DS_TypeInPartner.Tables(0).Rows(cmbTYPE.SelectedIndex - 1).Item("TYPE")))
                    Else
                        .Parameters.Add(New SqlParameter("@TYPE", DBNull.Value))
                    End If

                    .Parameters.Add(New SqlParameter("@REGION", MakeSqlCommandParameter(TxtRegion.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@PUNKT", MakeSqlCommandParameter(TxtPunkt.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@STREET", MakeSqlCommandParameter(TxtStreet.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@HOUSE", MakeSqlCommandParameter(TxtHouse.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@KORPUS", MakeSqlCommandParameter(TxtKorpus.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@OFFICE", MakeSqlCommandParameter(TxtOffice.Text.Trim, "String")))

                    .Parameters.Add(New SqlParameter("@OGRNIP", MakeSqlCommandParameter(TxtOGRNIP.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@KIO", MakeSqlCommandParameter(tbKIO.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@OKATO", MakeSqlCommandParameter(cmbOKATO.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@DGR", MakeSqlCommandParameter(TxtDGR.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@OKPO", MakeSqlCommandParameter(TxtOKPO.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@OKATO_LOC", MakeSqlCommandParameter(cmbOKATO_LOC.Text.Trim, "String")))
                    ' The flag is sent as the string "1" when checked and as NULL when not, never
                    ' as "0".
                    .Parameters.Add(New SqlParameter("@CHECK321P", IIf(chkInclude321P.Checked = False, DBNull.Value, "1")))

                    .Parameters.Add(New SqlParameter("@KODCN0", MakeSqlCommandParameter(cmbKODCN0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_R0", MakeSqlCommandParameter(tbRegion_R0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_G0", MakeSqlCommandParameter(tbPunkt_G0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_U0", MakeSqlCommandParameter(tbStreet_U0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_D0", MakeSqlCommandParameter(tbHouse_D0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_K0", MakeSqlCommandParameter(tbKorpus_K0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_O0", MakeSqlCommandParameter(tbOffice_O0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@KD0", MakeSqlCommandParameter(cmbKD0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@SD0", MakeSqlCommandParameter(tbSD0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD01", MakeSqlCommandParameter(tbVD01.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD02", MakeSqlCommandParameter(tbVD02.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD03", MakeSqlCommandParameter(tbVD03.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@VD04", MakeSqlCommandParameter(cmbVD04.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD05", MakeSqlCommandParameter(tbVD05.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD06", MakeSqlCommandParameter(tbVD06.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@VD07", MakeSqlCommandParameter(tbVD07.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@MC_01", MakeSqlCommandParameter(tbMC_01.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@MC_02", MakeSqlCommandParameter(tbMC_02.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@MC_03", MakeSqlCommandParameter(tbMC_03.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@GR0", MakeSqlCommandParameter(tbGR0.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@BP_0", MakeSqlCommandParameter(tbBP_0.Text.Trim, "String")))

                    ' The affiliation flag is stored as "*" when checked and NULL otherwise. The
                    ' update branch sends the same encoding.
                    .Parameters.Add(New SqlParameter("@PRIZ_AFFILIATED", If(chkPRIZ_AFFILIATED.Checked = False, DBNull.Value, "*")))
                    .Parameters.Add(New SqlParameter("@UID", Current.User.UID))

                    ' Both outputs are Int parameters that the procedure fills. @PARTNER_ID
                    ' carries the id of the inserted row and @RC the result code.
                    .Parameters.Add(New SqlParameter("@PARTNER_ID", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
                    .Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

                    ' -999 matches no Case in the Select below. If @RC comes back NULL, the
                    ' assignment that follows throws and the Catch block handles it.
                    ReturnValue = -999

                    .ExecuteNonQuery()
                    ' Output parameter values are readable only after ExecuteNonQuery has
                    ' returned.
                    ReturnValue = .Parameters("@RC").Value

                    .Connection.Close()
                End With

                ' Each listed nonzero code shows its message and leaves the handler, so the form
                ' keeps the user's input for correction. A code that is not listed shows nothing
                ' and falls through to the stream/close step below, as 0 does.
                Select Case ReturnValue
                    Case 10
                        MsgError("Ошибка при добавлении Контрагента.", Me.Text)
                        Exit Sub
                    Case 20
                        MsgError("Ошибка при вычислении идентификатора.", Me.Text)
                        Exit Sub
                    Case 90
                        MsgError("Код страны отсутствует в справочнике.", Me.Text)
                        Exit Sub
                    Case 30
                        MsgError("Дублирование информации.", Me.Text)
                        Exit Sub
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub
                    ' Codes 110, 140 and 150 each point at one field. The handler switches to the
                    ' tab holding that field and focuses it: the type combo on the main tab, or
                    ' KD0 / VD04 on the 321P tab.
                    Case 110
                        MsgError("Указан неверный тип Иностранного Контрагента.", Me.Text)
                        TabIn_Partner.SelectedTab = TabOsnRekv
                        cmbTYPE.Focus()
                        Exit Sub
                    Case 140
                        MsgError("Код вида документа, удостоверяющего личность физического лица, индивидульного предпринимателя отсутствует в справочнике.", Me.Text)
                        TabIn_Partner.SelectedTab = TabDopRekv321P
                        cmbKD0.Focus()
                        Exit Sub
                    Case 150
                        MsgError("Код вида документа, подтверждающего право на пребывание (проживание) в РФ отсутствует в справочнике.", Me.Text)
                        TabIn_Partner.SelectedTab = TabDopRekv321P
                        cmbVD04.Focus()
                        Exit Sub
                    Case 0
                        ' The new id is kept in _partner_id and passed to the MDI parent together
                        ' with the resident id. Convert.ToInt32 throws if the procedure left the
                        ' output NULL, and that ends in the Catch message.
                        _partner_id = Convert.ToInt32(cmdToExecute.Parameters("@PARTNER_ID").Value)
                        MDI.AddDocument(MDI.MDIForm.InPart, Nothing, Nothing, _resident_id, Nothing, Nothing, _partner_id)

                        BCCAS.Message.Information("Контрагент добавлен в базу данных.", Me.Text)

                End Select

                ' When chkStream is checked, the form is cleared and returned to the first tab,
                ' ready for the next partner. When it is unchecked, the form closes after a save.
                If chkStream.Checked Then
                    ClearFields()

                    TabIn_Partner.SelectedTab = TabOsnRekv
                    TxtName.Focus()
                Else
                    Me.Close()
                End If

            Catch err As Exception
                ' err.ToString includes the exception type and stack trace, and all of it is shown
                ' to the user in the message box.
                MsgError("Ошибка при добавлении Контрагента в таблицу IN_PART." & vbNewLine & err.ToString, Me.Text)
            Finally
                ' Runs on every path out of the Try, including the Exit Sub exits inside the
                ' Select.
                gConString.Close()
            End Try

        Else  'Edit
            ' The update path sends the same field parameters as the insert path, with @PARTNER_ID
            ' as an input naming the record to change. It declares only @RC as output.
            Try
                With cmdToExecute
                    .CommandType = CommandType.StoredProcedure
                    .CommandText = "IN_PART_UPDATE"
                    .Connection = gConString
                    gConString.Open()
                    .CommandTimeout = gCommandTimeout

                    .Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
                    .Parameters.Add(New SqlParameter("@RESIDENT_ID", _resident_id))
                    ' _partner_id must already hold the id of the record being edited. A wrong id
                    ' would presumably lead to code 15, "not found".
                    .Parameters.Add(New SqlParameter("@PARTNER_ID", _partner_id))

                    .Parameters.Add(New SqlParameter("@NAMEP", MakeSqlCommandParameter(TxtName.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@KODS", MakeSqlCommandParameter(CmbCountry.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@INN", MakeSqlCommandParameter(tbINN.Text.Trim, "String")))

                    If cmbTYPE.Text.Trim.Length > 0 Then
                        ' Uses the same SelectedIndex - 1 mapping as the insert path, so both
                        ' branches must change together if the combo's leading item changes.
                        .Parameters.Add(New SqlParameter("@TYPE", DS_TypeInPartner.Tables(0).Rows(cmbTYPE.SelectedIndex - 1).Item("TYPE")))
                    Else
                        .Parameters.Add(New SqlParameter("@TYPE", DBNull.Value))
                    End If

                    .Parameters.Add(New SqlParameter("@REGION", MakeSqlCommandParameter(TxtRegion.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@PUNKT", MakeSqlCommandParameter(TxtPunkt.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@STREET", MakeSqlCommandParameter(TxtStreet.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@HOUSE", MakeSqlCommandParameter(TxtHouse.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@KORPUS", MakeSqlCommandParameter(TxtKorpus.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@OFFICE", MakeSqlCommandParameter(TxtOffice.Text.Trim, "String")))

                    .Parameters.Add(New SqlParameter("@OGRNIP", MakeSqlCommandParameter(TxtOGRNIP.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@KIO", MakeSqlCommandParameter(tbKIO.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@OKATO", MakeSqlCommandParameter(cmbOKATO.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@DGR", MakeSqlCommandParameter(TxtDGR.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@OKPO", MakeSqlCommandParameter(TxtOKPO.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@OKATO_LOC", MakeSqlCommandParameter(cmbOKATO_LOC.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@CHECK321P", IIf(chkInclude321P.Checked = False, DBNull.Value, "1")))

                    .Parameters.Add(New SqlParameter("@KODCN0", MakeSqlCommandParameter(cmbKODCN0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_R0", MakeSqlCommandParameter(tbRegion_R0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_G0", MakeSqlCommandParameter(tbPunkt_G0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_U0", MakeSqlCommandParameter(tbStreet_U0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_D0", MakeSqlCommandParameter(tbHouse_D0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_K0", MakeSqlCommandParameter(tbKorpus_K0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@ADRESS_O0", MakeSqlCommandParameter(tbOffice_O0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@KD0", MakeSqlCommandParameter(cmbKD0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@SD0", MakeSqlCommandParameter(tbSD0.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD01", MakeSqlCommandParameter(tbVD01.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD02", MakeSqlCommandParameter(tbVD02.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD03", MakeSqlCommandParameter(tbVD03.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@VD04", MakeSqlCommandParameter(cmbVD04.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD05", MakeSqlCommandParameter(tbVD05.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@VD06", MakeSqlCommandParameter(tbVD06.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@VD07", MakeSqlCommandParameter(tbVD07.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@MC_01", MakeSqlCommandParameter(tbMC_01.Text.Trim, "String")))
                    .Parameters.Add(New SqlParameter("@MC_02", MakeSqlCommandParameter(tbMC_02.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@MC_03", MakeSqlCommandParameter(tbMC_03.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@GR0", MakeSqlCommandParameter(tbGR0.Text.Trim, "Date")))
                    .Parameters.Add(New SqlParameter("@BP_0", MakeSqlCommandParameter(tbBP_0.Text.Trim, "String")))

                    .Parameters.Add(New SqlParameter("@PRIZ_AFFILIATED", If(chkPRIZ_AFFILIATED.Checked = False, DBNull.Value, "*")))

                    .Parameters.Add(New SqlParameter("@UID", Current.User.UID))

                    ' No partner id comes back from the update; only the result code is read.
                    .Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))

                    ReturnValue = -999

                    .ExecuteNonQuery()
                    ReturnValue = .Parameters("@RC").Value

                    .Connection.Close()
                End With

                ' The update procedure adds code 5 for missing name or country and code 15 for a
                ' record that no longer exists. It has no code 20. Codes 10, 30, 90, 100, 110, 140
                ' and 150 mean the same as in the insert path.
                Select Case ReturnValue
                    Case 5
                        MsgError("Не указаны обязательные параметры (наименование или код страны иностранного контрагента).", Me.Text)
                        Exit Sub
                    Case 10
                        MsgError("Ошибка при коррекции информации.", Me.Text)
                        Exit Sub
                    Case 15
                        MsgError("Иностранный Контрагент не найден. Обновите списочную форму.", Me.Text)
                        Exit Sub
                    Case 30
                        MsgError("Дублирование информации.", Me.Text)
                        Exit Sub
                    Case 90
                        MsgError("Код страны отсутствует в справочнике.", Me.Text)
                        Exit Sub
                    Case 100
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub
                    Case 110
                        MsgError("Указан неверный тип Иностранного Контрагента.", Me.Text)
                        TabIn_Partner.SelectedTab = TabOsnRekv
                        cmbTYPE.Focus()
                        Exit Sub
                    Case 140
                        MsgError("Код вида документа, удостоверяющего личность физического лица, индивидульного предпринимателя отсутствует в справочнике.", Me.Text)
                        TabIn_Partner.SelectedTab = TabDopRekv321P
                        cmbKD0.Focus()
                        Exit Sub
                    Case 150
                        MsgError("Код вида документа, подтверждающего право на пребывание (проживание) в РФ отсутствует в справочнике.", Me.Text)
                        TabIn_Partner.SelectedTab = TabDopRekv321P
                        cmbVD04.Focus()
                        Exit Sub
                    Case 0
                        ' Unlike the insert path, the MDI is notified without any ids.
                        MDI.EditDocument(MDI.MDIForm.InPart)

                        BCCAS.Message.Information("Изменения внесены в базу данных.", Me.Text)
                End Select

                ' After an update the form stays open and returns to the first tab. This also
                ' happens for codes that are not listed above, which show no message.
                TabIn_Partner.SelectedTab = TabOsnRekv
                TxtName.Focus()
            Catch err As Exception
                ' The wording differs from the insert path, which tells the user which branch
                ' failed.
                MsgError("Ошибка при коррекции информации о Контрагенте." & vbNewLine & err.ToString, Me.Text)
            Finally
                ' Closing here also covers exceptions thrown before the inline Connection.Close is
                ' reached.
                gConString.Close()
            End Try
        End If
    End Sub
End Class
