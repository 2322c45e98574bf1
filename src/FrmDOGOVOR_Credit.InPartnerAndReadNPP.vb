' Loads and shows the foreign counterparty and contract data on the contract form, refreshing
' dependent controls as selections change. Picking a row in cmbListInPartner fills the partner
' text boxes and calls FillCmbInPartBank, which rebuilds DS_InPartBank and the bank combo.
' READ_DOG depends on that chain: it sets the partner combo's index first, then matches the stored
' bank id against the freshly loaded DS_InPartBank. Combo indexes are used directly as row numbers
' of DS_InPartner table 0, so the combo items must stay in that table's row order. Every database
' read closes gConString in its Finally block, even after an error.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data
Partial Public Class FrmDOGOVOR_Credit
    Inherits System.Windows.Forms.Form

    Private Sub cmbListInPartner_SelectedIndexChanged( _
                       ByVal sender As Object, _
                       ByVal e As System.EventArgs) _
                       Handles cmbListInPartner.SelectedIndexChanged

        ' Every partner field is blanked first, so a partner whose columns are NULL does not keep
        ' the previous partner's values on screen.
        tbNameInPart1.Text = ""
        tbCountryKod.Text = ""
        tbCountryName.Text = ""
        tbINN.Text = ""
        tbTypeInPart1.Text = ""
        cmbIN_PART_BANKS.Items.Clear()

        ' SelectedIndex is -1 when nothing is selected; the fields then stay blank and no bank
        ' list is loaded.
        Dim resultIndex As Integer = cmbListInPartner.SelectedIndex
        If (resultIndex >= 0) Then

            If Not IsDBNull(DS_InPartner.Tables(0).Rows(resultIndex).Item("NAMEP")) Then
                tbNameInPart1.Text = _
                    DS_InPartner.Tables(0).Rows(resultIndex).Item("NAMEP").ToString().Trim()
            End If

            If Not IsDBNull(DS_InPartner.Tables(0).Rows(resultIndex).Item("KODS")) Then
                tbCountryKod.Text = _
                    Trim(DS_InPartner.Tables(0).Rows(resultIndex).Item("KODS"))
            End If
            If Not IsDBNull(DS_InPartner.Tables(0).Rows(resultIndex).Item("NAMES")) Then
                tbCountryName.Text = _
                    Trim(DS_InPartner.Tables(0).Rows(resultIndex).Item("NAMES"))
            End If
            If Not IsDBNull(DS_InPartner.Tables(0).Rows(resultIndex).Item("INN")) Then
                tbINN.Text = _
                    Trim(DS_InPartner.Tables(0).Rows(resultIndex).Item("INN"))
            End If
            If Not IsDBNull(DS_InPartner.Tables(0).Rows(resultIndex).Item("TYPE")) Then
                tbTypeInPart1.Text = _
                        DS_InPartner.Tables(0).Rows(resultIndex).Item("NAME_TYPE").ToString().Trim()
            End If
            ' The box is checked for any non-null value, whatever that value is, so a stored 0
            ' still checks it.
            chkPRIZ_AFFILIATED.Checked = _
                Not IsDBNull(DS_InPartner.Tables(0).Rows(resultIndex).Item("PRIZ_AFFILIATED"))

            ' The bank combo is rebuilt for the newly selected partner before
            ' FillFieldsIn_Part_Bank runs.
            FillCmbInPartBank()
            FillFieldsIn_Part_Bank()

            ' Looks for the chosen main partner among the other counterparties in gridPartners by
            ' PARTNER_ID, searching from row 0; the check below treats -1 as not found.
            Dim key As New PrimaryKey
            key.Add("PARTNER_ID", DS_InPartner.Tables(0).Rows(resultIndex).Item("PARTNER_ID"))
            Dim indeX As Integer = gridPartners.GetFirstRowIndex(key, 0)

            If indeX > -1 Then
                If Message.Question("Выбранный основной Иностранный контрагент содержится в списке других Иностранных контрагентов.", _
                                    "Удалить его из списка других Иностранных контрагентов?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                    ' A nonzero DOG_IN_PART_ID marks a row that already has a database id, so the
                    ' id is queued in listDOG_IN_PART_ID_DELETE; a zero id marks a row that is
                    ' only removed from the grid.
                    If DirectCast(gridPartners("DOG_IN_PART_ID", indeX).Value, Integer) <> 0 Then
                        listDOG_IN_PART_ID_DELETE.Add(DirectCast(gridPartners("DOG_IN_PART_ID", indeX).Value, Integer))
                    End If
                    gridPartners.RemoveRow(indeX)
                End If
            End If

            ' The main partner's id is kept on the grid's Tag as trimmed text, for example 42
            ' becomes "42".
            gridPartners.Tag = DS_InPartner.Tables(0).Rows(resultIndex).Item("PARTNER_ID").ToString.Trim

        End If

    End Sub

    '27.08.2014
    Private Sub FillCmbInPartBank()

        ' Заполнение поля контейнера
        cmbIN_PART_BANKS.Items.Clear()
        ' The blank first item shifts every bank by one position, so bank row i of DS_InPartBank
        ' sits at combo index i + 1; READ_DOG relies on this offset.
        cmbIN_PART_BANKS.Items.Add("")

        Try  ' 27.08.2014

            ' The partner id is read from the row at the combo's current index; an index of -1
            ' makes Rows throw, and the Catch below reports it.
            Dim PARTNER_ID As String = DS_InPartner.Tables(0).Rows(Me.cmbListInPartner.SelectedIndex).Item("PARTNER_ID").ToString()

            ' пробуем выбрать из БД
            Dim daIN_PART_BANKS As New _
            SqlDataAdapter("EXECUTE IN_PART_BANKS_SELECT " & _
                           " @BANK_ID     = " & gBANK_ID.ToString() & _
                           ", @RESIDENT_ID = " & Me._resident_id.ToString() & _
                           ", @PARTNER_ID  = @PARTNER_ID", gConString)
            ' BANK_ID and RESIDENT_ID are written into the command text as their ToString values,
            ' while PARTNER_ID is passed as a bound parameter.
            daIN_PART_BANKS.SelectCommand.Parameters.AddWithValue("@PARTNER_ID", PARTNER_ID)
            ' Clear empties the dataset so the previous partner's banks are not added on top of
            ' the new ones by Fill.
            DS_InPartBank.Clear()

            daIN_PART_BANKS.SelectCommand.CommandTimeout = gCommandTimeout
            ' The banks go into the table named IN_PART_BANK, which is read back below as
            ' Tables(0).
            daIN_PART_BANKS.Fill(DS_InPartBank, "IN_PART_BANK")

            ' With no rows, the combo holds only the blank item.
            If (DS_InPartBank.Tables(0).Rows.Count > 0) Then
                Dim i As Integer
                For i = 0 To DS_InPartBank.Tables(0).Rows.Count - 1
                    cmbIN_PART_BANKS.Items.Add(DS_InPartBank.Tables(0).Rows(i).Item("NAMEB").ToString().Trim())
                Next
            End If

        Catch exSQL As Exception
            ' The full exception text, including the stack trace, goes into the message.
            MsgError("Ошибка чтения информации из таблицы IN_PART_BANKS." _
                & Chr(13) & Chr(10) & exSQL.ToString(), _
                      "Сообщение об ошибке")
        Finally
            ' gConString is the connection handed to the adapter; closing it here leaves it closed
            ' whether Fill succeeded or threw.
            gConString.Close()
        End Try

    End Sub

    Private Sub cmbKVALK_SelectedIndexChanged( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) _
                        Handles cmbKVALK.SelectedIndexChanged

        Dim par_nameValw As String = ""
        ' A return of 0 counts as success and shows the currency name placed in par_nameValw; any
        ' other result clears the name box.
        If 0 = VALW_GETNAME(Trim(cmbKVALK.Text), par_nameValw) Then
            tbNameValw.Text = par_nameValw
        Else
            tbNameValw.Text = ""
        End If

    End Sub

    ' Выход без сохранения
    Private Sub cmbExit_Click( _
               ByVal sender As Object, _
               ByVal e As System.EventArgs) _
                Handles btnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Opens the counterparty dialog in insert mode and, if it reports a new id greater than 0,
    ''' selects that partner in the given combo.
    ''' </summary>
    Private Sub AddInPartner(ByRef pcmbForFillAndChange As ComboBox)
        Dim frm As New FrmIn_PartnerD(Action.Insert, _resident_id, -1)
        frm.ShowDialog()
        If frm.NewPARTNER_ID > 0 Then
            ' The search below finds the new id only if DS_InPartner contains it after this call.
            FillTabIn_PartnerRekvizit()
            For I As Integer = 0 To DS_InPartner.Tables(0).Rows.Count - 1
                If DS_InPartner.Tables(0).Rows(I).Item("PARTNER_ID") = frm.NewPARTNER_ID Then
                    ' Setting SelectedIndex raises the combo's SelectedIndexChanged handler, which
                    ' for cmbListInPartner fills the partner fields and its bank list.
                    pcmbForFillAndChange.SelectedIndex = I
                    Exit For
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reads one contract through DOGOVOR_SELECT_BY_LAST_NPP and copies the first returned row into
    ''' the form's controls.
    ''' </summary>
    Private Sub READ_DOG(ByVal DOG_ID As String)

        Dim DS_SELECT_DOG As New DataSet
        Try 'Read Action.Update table CONTRACT

            Dim DA_SELECT_DOG As New _
                SqlDataAdapter("EXECUTE DOGOVOR_SELECT_BY_LAST_NPP " & _
                                       " @BANK_ID     = " & gBANK_ID.ToString() & _
                                       ", @RESIDENT_ID = " & _resident_id.ToString() & _
                                       ", @DOG_ID      = @DOG_ID", gConString)
            ' The contract id is bound as a parameter, while the bank and resident ids are placed
            ' in the command text.
            DA_SELECT_DOG.SelectCommand.Parameters.AddWithValue("@DOG_ID", DOG_ID)

            DA_SELECT_DOG.SelectCommand.CommandTimeout = gCommandTimeout
            DA_SELECT_DOG.Fill(DS_SELECT_DOG)

            ' An empty result means the contract was not found; the form is closed and disposed,
            ' and the Finally block still runs afterwards.
            If DS_SELECT_DOG.Tables(0).Rows.Count <= 0 Then
                MsgError("Договор не найден. Обновите список Договоров.", Me.Text)
                Me.Close()
                Me.Dispose(True)
            Else

                Dim Index As Integer
                ' The loop does not stop at the first match, so if the same PARTNER_ID appeared
                ' twice the last matching row would be selected.
                For Index = 0 To DS_InPartner.Tables(0).Rows.Count - 1
                    If DS_InPartner.Tables(0).Rows(Index).Item("PARTNER_ID") = _
                        DS_SELECT_DOG.Tables(0).Rows(0).Item("PARTNER_ID") Then
                        ' Selecting the partner fires cmbListInPartner_SelectedIndexChanged, which
                        ' reloads DS_InPartBank; this must happen before the bank lookup below.
                        cmbListInPartner.SelectedIndex = Index
                    End If
                Next

                If Not IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("IN_PART_BANK_ID")) Then
                    For Index = 0 To DS_InPartBank.Tables(0).Rows.Count - 1
                        If Convert.ToInt32(DS_InPartBank.Tables(0).Rows(Index).Item("IN_PART_BANK_ID")) = _
                                Convert.ToInt32(DS_SELECT_DOG.Tables(0).Rows(0).Item("IN_PART_BANK_ID")) Then
                            ' The +1 skips the blank first item, so a bank in DS_InPartBank row 0
                            ' is selected at combo index 1.
                            cmbIN_PART_BANKS.SelectedIndex = Index + 1
                        End If
                    Next
                End If
                tbN_KONTR.Text = Trim(DS_SELECT_DOG.Tables(0).Rows(0).Item("N_KONTR"))
                ' D_KONTR is converted and formatted without a null check, for example to
                ' 05.03.2014.
                tbD_KONTR.Text = Format(Convert.ToDateTime(DS_SELECT_DOG.Tables(0).Rows(0).Item("D_KONTR")), "dd.MM.yyyy")
                ' PRIZ_PROLONG, like the other flag columns below, counts as set for any non-null
                ' value.
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("PRIZ_PROLONG"))) Then
                    chkPRIZ_PROLONG.Checked = False
                Else
                    chkPRIZ_PROLONG.Checked = True
                End If

                ' FindStringExact returns -1 when the code is missing, which clears the selection;
                ' a change of index also runs cmbKVALK_SelectedIndexChanged to refresh the
                ' currency name.
                cmbKVALK.SelectedIndex = cmbKVALK.FindStringExact(Trim(DS_SELECT_DOG.Tables(0).Rows(0).Item("KVALK")))
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("SUMK"))) Then
                    tbSUMK.Text = ""
                Else
                    tbSUMK.Text = Trim(DS_SELECT_DOG.Tables(0).Rows(0).Item("SUMK"))
                End If
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("D_BEGIN"))) Then
                    tbD_BEGIN.Text = ""
                Else
                    tbD_BEGIN.Text = Format(Convert.ToDateTime(DS_SELECT_DOG.Tables(0).Rows(0).Item("D_BEGIN")), "dd.MM.yyyy")
                End If
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("D_END"))) Then
                    tbD_END.Text = ""
                Else
                    tbD_END.Text = Format(DS_SELECT_DOG.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
                End If
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("R3_G7"))) Then
                    tbR3_G7.Text = ""
                Else
                    tbR3_G7.Text = Trim(DS_SELECT_DOG.Tables(0).Rows(0).Item("R3_G7"))
                End If
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("F2_R3_G8"))) Then
                    tbF2_R3_G8.Text = ""
                Else
                    tbF2_R3_G8.Text = Trim(DS_SELECT_DOG.Tables(0).Rows(0).Item("F2_R3_G8"))
                End If
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("F2_R3_G9"))) Then
                    chkF2_R3_G9.Checked = False
                Else
                    chkF2_R3_G9.Checked = True
                End If
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9"))) Then
                    cmbF2_R3_G10.Text = ""
                Else
                    ' FindString matches the start of an item, unlike the exact searches used
                    ' elsewhere, so the first item beginning with the stored text is selected.
                    cmbF2_R3_G10.SelectedIndex = cmbF2_R3_G10.FindString(DS_SELECT_DOG.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9").ToString.Trim)
                End If

                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("VID_USLUG"))) Then
                    cmbVID_USLUG.Text = ""
                Else
                    cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(DS_SELECT_DOG.Tables(0).Rows(0).Item("VID_USLUG").ToString.Trim)
                End If
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("CHECK_321P"))) Then
                    chkCHECK_321P.Checked = False
                Else
                    chkCHECK_321P.Checked = True
                End If
                If (IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("N_PS"))) Then
                    tbN_PS.Text = ""
                Else
                    ' N_PS is assigned without Trim, so any padding stored in the column stays in
                    ' the text box.
                    tbN_PS.Text = (DS_SELECT_DOG.Tables(0).Rows(0).Item("N_PS"))
                End If
                ' Причины
                If IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("PRIM_FIO_OTV")) Then
                    tbPRIM_FIO_OTV.Text = ""
                Else
                    tbPRIM_FIO_OTV.Text = Trim(DS_SELECT_DOG.Tables(0).Rows(0).Item("PRIM_FIO_OTV"))
                End If
                If IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("PRIM_PREDMET")) Then
                    tbPRIM_PREDMET.Text = ""
                Else
                    tbPRIM_PREDMET.Text = Trim(DS_SELECT_DOG.Tables(0).Rows(0).Item("PRIM_PREDMET"))
                End If
                If IsDBNull(DS_SELECT_DOG.Tables(0).Rows(0).Item("PRIM")) Then
                    tbPRIM.Text = ""
                Else
                    tbPRIM.Text = Trim(DS_SELECT_DOG.Tables(0).Rows(0).Item("PRIM"))
                End If
                ' COMMON_GUID is converted with ToString and no null check, so a DBNull value
                ' shows as empty text.
                tbCOMMON_GUID.Text = DS_SELECT_DOG.Tables(0).Rows(0).Item("COMMON_GUID").ToString
            End If

        Catch exSQL As Exception
            ' Only the exception message is shown here, without the stack trace.
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." _
                & Chr(13) & Chr(10) & exSQL.Message.ToString(), _
                      Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the form's fields, then switches to the contract details tab with the all-payments
    ''' option checked and focus on the contract code combo.
    ''' </summary>
    Private Sub PrepareForEditNPP()

        FillFields()
        RadiobtnOplataAll.Checked = True
        TabPS_Contract.SelectedTab = TabContractRekvizit
        cmbKodContract.Focus()

    End Sub

    ' Читаем список приложений по номерам
    Private Sub READ_PS_DOG_NPP()

        ' Loads the list for the current _dog_id and _dog_npp into gridPS_DOG_NPP and builds a
        ' read-only display style for it.
        Dim iColumn As Integer
        Dim DS As New DataSet

        Try

            ' Формирование гридов
            Dim da_CONTRACT As New _
                SqlDataAdapter("EXECUTE DOGOVOR_SELECT_LIST_PS " & _
                               " @BANK_ID     = " & gBANK_ID.ToString() & _
                               ", @RESIDENT_ID = " & _resident_id.ToString() & _
                               ", @DOG_ID      = " & _dog_id.ToString() & _
                               ", @DOG_NPP     = " & _dog_npp.ToString(), _
                              gConString)

            da_CONTRACT.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table is named PS_DOG_NPP; the DataMember and the table style's MappingName
            ' below must use the same name for the style to apply.
            da_CONTRACT.Fill(DS, "PS_DOG_NPP")

            ' Old styles are removed before the grid is rebound to the new DataSet.
            gridPS_DOG_NPP.TableStyles.Clear()
            gridPS_DOG_NPP.DataSource = DS
            gridPS_DOG_NPP.DataMember = "PS_DOG_NPP"

            Dim aTableStyle As New DataGridTableStyle()
            aTableStyle.GridColumnStyles.Clear()
            aTableStyle.AllowSorting = True
            aTableStyle.ReadOnly = True
            aTableStyle.ColumnHeadersVisible = False
            ' A DataGrid applies a table style only when its MappingName equals the bound table's
            ' name.
            aTableStyle.MappingName = "PS_DOG_NPP"
            aTableStyle.RowHeadersVisible = True
            aTableStyle.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            aTableStyle.AlternatingBackColor = Color.LightGray
            aTableStyle.BackColor = Color.WhiteSmoke
            aTableStyle.PreferredRowHeight = 19


            ' Only columns named in the Select Case get a column style; once a table style has
            ' column styles, the DataGrid hides all other columns. The styles are added in the
            ' DataTable's column order, not in the order of the Case list.
            For iColumn = 0 To DS.Tables(0).Columns.Count - 1
                Dim gcs As New DataGridTextBoxColumn
                gcs.ReadOnly = True
                gcs.NullText = ""
                gcs.Alignment = HorizontalAlignment.Left

                ' The column name is trimmed before matching, so a name with spaces around it
                ' still matches its Case.
                Select Case Trim(DS.Tables(0).Columns(iColumn).ColumnName)
                    Case "N_PS"
                        gcs.HeaderText = "Номер УК"
                        gcs.MappingName = "N_PS"
                        gcs.Width = 150
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "D_PS"
                        gcs.HeaderText = "Дата УК"
                        gcs.MappingName = "D_PS"
                        gcs.Width = 100
                        gcs.Alignment = HorizontalAlignment.Center
                        gcs.Format = "dd.MM.yyyy"
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "N_KONTR_DOG"
                        gcs.HeaderText = "Номер договора"
                        gcs.MappingName = "N_KONTR_DOG"
                        gcs.Width = 150
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "D_KONTR_DOG"
                        gcs.HeaderText = "Дата подписания договора"
                        gcs.MappingName = "D_KONTR_DOG"
                        gcs.Width = 100
                        gcs.Alignment = HorizontalAlignment.Center
                        gcs.Format = "dd.MM.yyyy"
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "KVALK_DOG"
                        gcs.HeaderText = "Код валюты договора"
                        gcs.MappingName = "KVALK_DOG"
                        gcs.Width = 150
                        gcs.Alignment = HorizontalAlignment.Center
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "SUMK_DOG"
                        gcs.HeaderText = "Сумма договора"
                        gcs.MappingName = "SUMK_DOG"
                        gcs.Width = 150
                        gcs.Alignment = HorizontalAlignment.Right
                        ' SUMK_DOG and R3_G7_DOG use N2, which shows two decimals with group
                        ' separators.
                        gcs.Format = "N2"  ' форматирование как 1 000,00
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "D_END_DOG"
                        gcs.HeaderText = "Дата завершения исполнения обязательств по договору"
                        gcs.MappingName = "D_END_DOG"
                        gcs.Width = 100
                        gcs.Alignment = HorizontalAlignment.Center
                        gcs.Format = "dd.MM.yyyy"
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "R3_G7_DOG"
                        gcs.HeaderText = "Зачисление на счета за рубежом"
                        gcs.MappingName = "R3_G7_DOG"
                        gcs.Width = 150
                        gcs.Alignment = HorizontalAlignment.Right
                        gcs.Format = "N2"  ' форматирование как 1 000,00
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "VID_USLUG_DOG"
                        gcs.HeaderText = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера"
                        gcs.MappingName = "VID_USLUG_DOG"
                        gcs.Width = 150
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "D_CLOSE"
                        gcs.HeaderText = "Дата снятия с учёта"
                        gcs.MappingName = "D_CLOSE"
                        gcs.Width = 120
                        gcs.Alignment = HorizontalAlignment.Center
                        gcs.Format = "dd.MM.yyyy"
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "O_CLOSE"
                        gcs.HeaderText = "Основание снятия с учёта"
                        gcs.MappingName = "O_CLOSE"
                        gcs.Width = 180
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "NAMEP"
                        gcs.HeaderText = "Наименование иностранного контрагента"
                        gcs.MappingName = "NAMEP"
                        gcs.Width = 160
                        aTableStyle.GridColumnStyles.Add(gcs)
                    Case "KODS"
                        gcs.HeaderText = "Код страны"
                        gcs.MappingName = "KODS"
                        gcs.Width = 100
                        gcs.Alignment = HorizontalAlignment.Center
                        aTableStyle.GridColumnStyles.Add(gcs)
                End Select
            Next

            ' The style is added only after all column styles are in place.
            gridPS_DOG_NPP.TableStyles.Clear()
            gridPS_DOG_NPP.TableStyles.Add(aTableStyle)

            ' The current row is highlighted only when the result has rows and the grid reports a
            ' valid current index.
            If gridPS_DOG_NPP.CurrentRowIndex >= 0 AndAlso DS.Tables(0).Rows.Count > 0 Then
                gridPS_DOG_NPP.Select(gridPS_DOG_NPP.CurrentRowIndex)
            End If

        Catch exSQL As Exception
            MsgError("Ошибка при выполнении процедуры DOGOVOR_SELECT_LIST_PS." _
                & Chr(13) & Chr(10) & exSQL.Message.ToString(), _
                      Me.Text)
        Finally
            ' The connection is closed here whether the fill and grid setup succeeded or failed.
            gConString.Close()
        End Try

    End Sub

End Class
