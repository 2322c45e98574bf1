' Loads and displays data for the contract form. It covers the main foreign partner, that
' partner's banks, a single contract record and a grid of related records. DS_InPartner rows line
' up one-to-one with cmbListInPartner items. DS_InPartBank rows line up with cmbIN_PART_BANKS
' items shifted by one, because item 0 is a blank entry. Setting cmbListInPartner.SelectedIndex
' fires the selection handler, which refills the bank list. READ_DOG depends on that: it selects
' the partner first and only then looks up the bank in DS_InPartBank. Each data-reading method
' closes gConString in its Finally block, whether the read succeeded, failed or exited early.
Imports System.Data.SqlClient

Partial Public Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

#Region " Public Parameters "
    '------------------------------------------------------------------------------
    '------------------------------------------------------------------------------
#End Region
#Region " Private Parameters "
#End Region

    ''' <summary>
    ''' Runs whenever the main foreign partner changes, including when READ_DOG or AddInPartner set
    ''' SelectedIndex in code. The partner text boxes and the bank list are cleared first, so a
    ''' deselection (index -1) leaves the fields empty instead of showing the previous partner.
    ''' </summary>
    Private Sub cmbListInPartner_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbListInPartner.SelectedIndexChanged
        tbNameInPart1.Text = ""
        tbCountryKod.Text = ""
        tbCountryName.Text = ""
        tbINN.Text = ""
        tbTypeInPart1.Text = ""

        cmbIN_PART_BANKS.Items.Clear()

        Dim ind_currentSelect As Integer = cmbListInPartner.SelectedIndex
        If ind_currentSelect < 0 Then Exit Sub

        ' Each text box is filled only when its column is not DBNull; otherwise it keeps the empty
        ' value set above. The combo index is used directly as the row index into DS_InPartner
        ' table 0.
        If Not IsDBNull(DS_InPartner.Tables(0).Rows(ind_currentSelect)("NAMEP")) Then tbNameInPart1.Text = DS_InPartner.Tables(0).Rows(ind_currentSelect)("NAMEP").ToString().Trim
        If Not IsDBNull(DS_InPartner.Tables(0).Rows(ind_currentSelect)("KODS")) Then tbCountryKod.Text = DS_InPartner.Tables(0).Rows(ind_currentSelect)("KODS").ToString().Trim
        If Not IsDBNull(DS_InPartner.Tables(0).Rows(ind_currentSelect)("NAMES")) Then tbCountryName.Text = DS_InPartner.Tables(0).Rows(ind_currentSelect)("NAMES").ToString().Trim
        If Not IsDBNull(DS_InPartner.Tables(0).Rows(ind_currentSelect)("INN")) Then tbINN.Text = DS_InPartner.Tables(0).Rows(ind_currentSelect)("INN").ToString().Trim
        If Not IsDBNull(DS_InPartner.Tables(0).Rows(ind_currentSelect)("TYPE")) Then tbTypeInPart1.Text = DS_InPartner.Tables(0).Rows(ind_currentSelect)("NAME_TYPE").ToString().Trim

        ' The bank list has to be rebuilt before the bank fields are filled, because both read
        ' DS_InPartBank for the newly chosen partner.
        FillCmbInPartBank()
        FillFieldsIn_Part_Bank()


        ' Searches gridPartners from row 0 for a row with the same PARTNER_ID. A result of -1
        ' means the main partner is not also listed among the other partners.
        Dim findIndex As Integer = gridPartners.GetFirstRowIndex(New BCCAS.Data.PrimaryKey() From {
            {"PARTNER_ID", DS_InPartner.Tables(0).Rows(ind_currentSelect)("PARTNER_ID")}
        }, 0)

        If findIndex > -1 Then
            Dim res = BCCAS.Message.Question("Выбранный основной Иностранный контрагент содержится в списке других Иностранных контрагентов.",
                                             "Удалить его из списка других Иностранных контрагентов?",
                                             Me.Text, True)
            If res = System.Windows.Forms.DialogResult.Yes Then
                ' Only rows with a nonzero DOG_IN_PART_ID are queued in listDOG_IN_PART_ID_DELETE.
                ' A row with id 0 is simply removed from the grid without being queued.
                If CInt(gridPartners("DOG_IN_PART_ID", findIndex).Value) <> 0 Then
                    listDOG_IN_PART_ID_DELETE.Add(CInt(gridPartners("DOG_IN_PART_ID", findIndex).Value))
                End If
                gridPartners.RemoveRow(findIndex)
            End If
        End If

        ' The grid's Tag keeps the current main partner id as trimmed text. This happens whether
        ' or not the user agreed to remove the duplicate row.
        gridPartners.Tag = DS_InPartner.Tables(0).Rows(ind_currentSelect)("PARTNER_ID").ToString().Trim

    End Sub

    ''' <summary>
    ''' Rebuilds cmbIN_PART_BANKS and DS_InPartBank for the partner currently selected in
    ''' cmbListInPartner. Callers must make sure a partner is selected; with index -1 the row lookup
    ''' throws and the error message is shown.
    ''' </summary>
    Private Sub FillCmbInPartBank()
        cmbIN_PART_BANKS.Items.Clear()
        ' The leading blank item allows "no bank". It also makes item index equal DS_InPartBank
        ' row index plus one; for example, row 2 appears as item 3.
        cmbIN_PART_BANKS.Items.Add("")
        Dim sqlcomm As String
        Dim i As Integer

        Try
            ' Despite its name, this variable holds the selected partner's PARTNER_ID as a string,
            ' which is passed as the @PARTNER_ID parameter.
            Dim dataSet As String = DS_InPartner.Tables(0).Rows(cmbListInPartner.SelectedIndex)("PARTNER_ID").ToString()

            sqlcomm = "EXECUTE IN_PART_BANKS_SELECT  @BANK_ID     = @BANK_ID, @RESIDENT_ID = @RESIDENT_ID, @PARTNER_ID  = @PARTNER_ID"

            Dim CmdReader As New SqlDataAdapter(sqlcomm, gConString)
            CmdReader.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            CmdReader.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            CmdReader.SelectCommand.Parameters.AddWithValue("@PARTNER_ID", dataSet)

            ' Clearing first keeps banks of a previously selected partner from staying in the
            ' dataset, which READ_DOG and FillFieldsIn_Part_Bank later read.
            DS_InPartBank.Clear()
            CmdReader.SelectCommand.CommandTimeout = gCommandTimeout
            CmdReader.Fill(DS_InPartBank, "IN_PART_BANK")

            ' With no rows, only the blank item remains in the combo. Exit Sub still runs the
            ' Finally block.
            If DS_InPartBank.Tables(0).Rows.Count <= 0 Then
                Exit Sub
            Else
                For i = 0 To (DS_InPartBank.Tables(0).Rows.Count - 1)
                    cmbIN_PART_BANKS.Items.Add(DS_InPartBank.Tables(0).Rows(i)("NAMEB").ToString.Trim)
                Next
            End If
        Catch exc As Exception
            Call MsgError("Ошибка чтения информации из таблицы IN_PART_BANKS." & vbCrLf & exc.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub btnAddInPartner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddInPartner.Click
        AddInPartner(cmbListInPartner)
    End Sub

    ''' <summary>
    ''' Opens the partner dialog in insert mode, passing -1 as the partner id. If a partner was
    ''' created, the method selects it in the given combo.
    ''' </summary>
    Private Sub AddInPartner(ByRef pcmbForFillAndChange As System.Windows.Forms.ComboBox)
        Dim F As New FrmIn_PartnerD(Action.Insert, _resident_id, -1)
        F.ShowDialog()
        ' A positive NewPARTNER_ID is taken as the sign that the dialog saved a new partner;
        ' otherwise nothing changes.
        If F.NewPARTNER_ID > 0 Then
            FillTabIn_PartnerRekvizit()
            ' The loop assumes DS_InPartner includes the new partner after the refill call above.
            ' If the given combo is cmbListInPartner, setting SelectedIndex triggers its selection
            ' handler, which loads that partner's banks.
            For i As Integer = 0 To (DS_InPartner.Tables(0).Rows.Count - 1)
                If DS_InPartner.Tables(0).Rows(i)("PARTNER_ID") = F.NewPARTNER_ID Then
                    pcmbForFillAndChange.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
    End Sub

    '*****************************************************************************************************
    '* * * * PROCEDURE: READ_DOG
    Private Sub READ_DOG(ByVal DOG_ID As String)

        Dim DS_DOG As DataSet
        Dim sqlcomm As String
        Dim i As Integer

        DS_DOG = New DataSet

        ' Reads the contract with the given DOG_ID for the current bank and resident through a
        ' parameterized stored-procedure call. Only row 0 of the result is used below.
        sqlcomm = "EXECUTE DOGOVOR_SELECT_BY_LAST_NPP  @BANK_ID     = @BANK_ID, @RESIDENT_ID = @RESIDENT_ID, @DOG_ID      = @DOG_ID"

        Try
            Dim CmdReader As New SqlDataAdapter(sqlcomm, gConString)
            CmdReader.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            CmdReader.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            CmdReader.SelectCommand.Parameters.AddWithValue("@DOG_ID", DOG_ID)

            CmdReader.SelectCommand.CommandTimeout = gCommandTimeout
            CmdReader.Fill(DS_DOG)

            ' An empty result means the contract no longer exists. The user is told, the form is
            ' closed and disposed, and the Finally block still closes the connection.
            If DS_DOG.Tables(0).Rows.Count <= 0 Then
                MsgError("Контракт не найден. Обновите список Контрактов.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            'поиск контрагента по PARTNER_ID 
            For i = 0 To (DS_InPartner.Tables(0).Rows.Count - 1)
                ' The loop does not stop at a match, so if PARTNER_ID appeared twice, the last
                ' matching row would be selected. The selection fires the partner handler, which
                ' refills DS_InPartBank before the bank search below runs.
                If (DS_InPartner.Tables(0).Rows(i)("PARTNER_ID") = DS_DOG.Tables(0).Rows(0)("PARTNER_ID")) Then
                    cmbListInPartner.SelectedIndex = i
                End If
            Next


            'поиск банка поIN_PART_BANK_ID 
            If Not IsDBNull(DS_DOG.Tables(0).Rows(0)("IN_PART_BANK_ID")) Then
                For i = 0 To (DS_InPartBank.Tables(0).Rows.Count - 1)
                    If (DS_InPartBank.Tables(0).Rows(i)("IN_PART_BANK_ID") = DS_DOG.Tables(0).Rows(0)("IN_PART_BANK_ID")) Then
                        ' Adds one to skip the blank first item in cmbIN_PART_BANKS. For example,
                        ' bank row 0 becomes item 1.
                        cmbIN_PART_BANKS.SelectedIndex = i + 1
                    End If
                Next
            End If

            tbN_KONTR.Text = DS_DOG.Tables(0).Rows(0)("N_KONTR").ToString().Trim
            ' D_KONTR is formatted without a DBNull check, so the contract is expected to always
            ' have a signing date. If it did not, Convert.ToDateTime would throw and the Catch
            ' block would show the error.
            tbD_KONTR.Text = Format(Convert.ToDateTime(DS_DOG.Tables(0).Rows(0)("D_KONTR")), "dd.MM.yyyy")
            ' Only the presence of a value matters for this checkbox and for the F1_R3 and
            ' CHECK_321P checkboxes below. Any non-null value checks the box and the value itself
            ' is never inspected.
            If IsDBNull(DS_DOG.Tables(0).Rows(0)("PRIZ_PROLONG")) Then
                chkPRIZ_PROLONG.Checked = False
            Else
                chkPRIZ_PROLONG.Checked = True
            End If
            ' FindStringExact returns -1 when the stored currency code is not in the list, which
            ' leaves the combo with no selection.
            cmbKVALK.SelectedIndex = cmbKVALK.FindStringExact(DS_DOG.Tables(0).Rows(0)("KVALK").ToString().Trim)
            If IsDBNull(DS_DOG.Tables(0).Rows(0)("SUMK")) Then
                tbSUMK.Text = ""
            Else
                tbSUMK.Text = DS_DOG.Tables(0).Rows(0)("SUMK").ToString().Trim
            End If
            If IsDBNull(DS_DOG.Tables(0).Rows(0)("D_BEGIN")) Then
                tbD_BEGIN.Text = ""
            Else
                tbD_BEGIN.Text = Format(Convert.ToDateTime(DS_DOG.Tables(0).Rows(0)("D_BEGIN")), "dd.MM.yyyy")
            End If
            If IsDBNull(DS_DOG.Tables(0).Rows(0)("D_END")) Then
                tbD_END.Text = ""
            Else
                tbD_END.Text = Format(Convert.ToDateTime(DS_DOG.Tables(0).Rows(0)("D_END")), "dd.MM.yyyy")
            End If

            If IsDBNull(DS_DOG.Tables(0).Rows(0)("R3_G7")) Then
                tbR3_G7.Text = ""
            Else
                tbR3_G7.Text = DS_DOG.Tables(0).Rows(0)("R3_G7").ToString().Trim
            End If

            If IsDBNull(DS_DOG.Tables(0).Rows(0)("F1_R3_G8")) Then
                tbF1_R3_G8.Checked = False
            Else
                tbF1_R3_G8.Checked = True
            End If

            If IsDBNull(DS_DOG.Tables(0).Rows(0)("F1_R3_G9")) Then
                chkF1_R3_G9.Checked = False
            Else
                chkF1_R3_G9.Checked = True
            End If

            If IsDBNull(DS_DOG.Tables(0).Rows(0)("F1_R3_G10")) Then
                chkF1_R3_G10.Checked = False
            Else
                chkF1_R3_G10.Checked = True
            End If

            If IsDBNull(DS_DOG.Tables(0).Rows(0)("VID_USLUG")) Then
                cmbVID_USLUG.Text = ""
            Else
                cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(DS_DOG.Tables(0).Rows(0)("VID_USLUG").ToString().Trim)
            End If

            If IsDBNull(DS_DOG.Tables(0).Rows(0)("CHECK_321P")) Then
                chkCHECK_321P.Checked = False
            Else
                chkCHECK_321P.Checked = True
            End If

            If IsDBNull(DS_DOG.Tables(0).Rows(0)("KONTR_SROK")) Then
                cmbKONTR_SROK.Text = ""
            Else
                ' This value is written to Text rather than matched to an item, so it is shown
                ' even when it is not one of the combo's entries.
                cmbKONTR_SROK.Text = DS_DOG.Tables(0).Rows(0)("KONTR_SROK").ToString()
            End If


            If IsDBNull(DS_DOG.Tables(0).Rows(0)("N_PS")) Then
                tbN_PS.Text = ""
            Else
                tbN_PS.Text = DS_DOG.Tables(0).Rows(0)("N_PS").ToString().Trim
            End If
            If IsDBNull(DS_DOG.Tables(0).Rows(0)("PRIM_FIO_OTV")) Then
                tbPRIM_FIO_OTV.Text = ""
            Else
                tbPRIM_FIO_OTV.Text = DS_DOG.Tables(0).Rows(0)("PRIM_FIO_OTV").ToString().Trim
            End If
            If IsDBNull(DS_DOG.Tables(0).Rows(0)("PRIM_PREDMET")) Then
                tbPRIM_PREDMET.Text = ""
            Else
                tbPRIM_PREDMET.Text = DS_DOG.Tables(0).Rows(0)("PRIM_PREDMET").ToString().Trim
            End If
            If IsDBNull(DS_DOG.Tables(0).Rows(0)("PRIM")) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = DS_DOG.Tables(0).Rows(0)("PRIM").ToString().Trim
            End If
            ' Written without a null check; DBNull.ToString yields an empty string.
            tbCOMMON_GUID.Text = DS_DOG.Tables(0).Rows(0)("COMMON_GUID").ToString()

        Catch exc As Exception
            Call MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbCrLf & exc.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Fills the form fields, then selects the all-payments option and the contract details tab,
    ''' and puts focus on the contract code combo.
    ''' </summary>
    Private Sub PrepareForEditNPP()
        FillFields()
        RadiobtnOplataAll.Checked = True
        TabPS_Contract.SelectedTab = TabContractRekvizit
        cmbKodContract.Focus()
    End Sub


    ''' <summary>
    ''' Loads the records for _dog_id and _dog_npp into gridPS_DOG_NPP. A read-only table style
    ''' shows only the columns named in the Select Case below, with fixed headers, widths and
    ''' formats.
    ''' </summary>
    Private Sub READ_PS_DOG_NPP()

        Dim DS As New DataSet
        Dim i As Integer = 0
        Dim TableStyle As New DataGridTableStyle
        Dim TextColumn As System.Windows.Forms.DataGridTextBoxColumn
        Dim sqlcomm As String
        Dim CmdReader As SqlDataAdapter

        ' The bank, resident, contract id and contract number are inserted into the command text
        ' with ToString, not as parameters.
        sqlcomm = "EXECUTE DOGOVOR_SELECT_LIST_PS  @BANK_ID     = " & gBANK_ID.ToString() & ", @RESIDENT_ID = " & _resident_id.ToString() & ", @DOG_ID      = " & _dog_id.ToString() & ", @DOG_NPP     = " & _dog_npp.ToString()

        Try
            CmdReader = New SqlDataAdapter(sqlcomm, gConString)

            CmdReader.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table name given here must match TableStyle.MappingName below, or the grid
            ' ignores the style and shows its default columns.
            CmdReader.Fill(DS, "PS_DOG_NPP")

            gridPS_DOG_NPP.TableStyles.Clear()
            gridPS_DOG_NPP.DataSource = DS
            gridPS_DOG_NPP.DataMember = "PS_DOG_NPP"

            TableStyle.GridColumnStyles.Clear()

            TableStyle.AllowSorting = True
            TableStyle.ReadOnly = True

            TableStyle.ColumnHeadersVisible = False
            TableStyle.MappingName = "PS_DOG_NPP"


            TableStyle.RowHeadersVisible = True
            TableStyle.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            TableStyle.AlternatingBackColor = System.Drawing.Color.LightGray
            TableStyle.BackColor = System.Drawing.Color.WhiteSmoke
            TableStyle.PreferredRowHeight = 19

            ' Records the total number of columns returned, including columns that get no style
            ' and are therefore not shown.
            gridPS_DOG_NPP_Count = DS.Tables(0).Columns.Count

            For i = 0 To (DS.Tables(0).Columns.Count - 1)
                TextColumn = New System.Windows.Forms.DataGridTextBoxColumn
                TextColumn.ReadOnly = True
                TextColumn.NullText = ""
                TextColumn.Alignment = HorizontalAlignment.Left

                ' Column names are trimmed before matching. Any column not listed here gets no
                ' column style, so the grid hides it.
                Select Case Trim(DS.Tables(0).Columns(i).ColumnName)
                    Case "N_PS"
                        TextColumn.HeaderText = "Номер УК"
                        TextColumn.MappingName = "N_PS"
                        TextColumn.Width = 150
                        TableStyle.GridColumnStyles.Add(TextColumn)
                    Case "D_PS"
                        TextColumn.HeaderText = "Дата УК"
                        TextColumn.MappingName = "D_PS"
                        TextColumn.Width = 100
                        TextColumn.Alignment = HorizontalAlignment.Center
                        TextColumn.Format = "dd.MM.yyyy"
                        TableStyle.GridColumnStyles.Add(TextColumn)
                    Case "N_KONTR_DOG"
                        TextColumn.HeaderText = "Номер контракта"
                        TextColumn.MappingName = "N_KONTR_DOG"
                        TextColumn.Width = 150
                        TableStyle.GridColumnStyles.Add(TextColumn)
                    Case "D_KONTR_DOG"
                        TextColumn.HeaderText = "Дата подписания контракта"
                        TextColumn.MappingName = "D_KONTR_DOG"
                        TextColumn.Width = 100
                        TextColumn.Alignment = HorizontalAlignment.Center
                        TextColumn.Format = "dd.MM.yyyy"
                        TableStyle.GridColumnStyles.Add(TextColumn)
                    Case "KVALK_DOG"
                        TextColumn.HeaderText = "Код валюты контракта"
                        TextColumn.MappingName = "KVALK_DOG"
                        TextColumn.Width = 150
                        TextColumn.Alignment = HorizontalAlignment.Center
                        TableStyle.GridColumnStyles.Add(TextColumn)
                    Case "SUMK_DOG"
                        TextColumn.HeaderText = "Сумма контракта"
                        TextColumn.MappingName = "SUMK_DOG"
                        TextColumn.Width = 150
                        TextColumn.Alignment = HorizontalAlignment.Right
                        ' N2 shows the amount with thousands separators and two decimal places.
                        ' The same format is used for R3_G7_DOG.
                        TextColumn.Format = "N2"
                        TableStyle.GridColumnStyles.Add(TextColumn)
                    Case "D_END_DOG"
                        TextColumn.HeaderText = "Дата завершения исполнения обязательств по контракту"
                        TextColumn.MappingName = "D_END_DOG"
                        TextColumn.Width = 100
                        TextColumn.Alignment = HorizontalAlignment.Center
                        TextColumn.Format = "dd.MM.yyyy"
                        TableStyle.GridColumnStyles.Add(TextColumn)

                    Case "R3_G7_DOG"
                        TextColumn.HeaderText = "Зачисление на счета за рубежом"
                        TextColumn.MappingName = "R3_G7_DOG"
                        TextColumn.Width = 150
                        TextColumn.Alignment = HorizontalAlignment.Right
                        TextColumn.Format = "N2"
                        TableStyle.GridColumnStyles.Add(TextColumn)

                    Case "VID_USLUG_DOG"
                        TextColumn.HeaderText = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера"
                        TextColumn.MappingName = "VID_USLUG_DOG"
                        TextColumn.Width = 150
                        TableStyle.GridColumnStyles.Add(TextColumn)
                    Case "D_CLOSE"
                        TextColumn.HeaderText = "Дата снятия с учёта"
                        TextColumn.MappingName = "D_CLOSE"
                        TextColumn.Width = 120
                        TextColumn.Alignment = HorizontalAlignment.Center
                        TextColumn.Format = "dd.MM.yyyy"
                        TableStyle.GridColumnStyles.Add(TextColumn)
                    Case "O_CLOSE"
                        TextColumn.HeaderText = "Основание снятия с учёта"
                        TextColumn.MappingName = "O_CLOSE"
                        TextColumn.Width = 180
                        TableStyle.GridColumnStyles.Add(TextColumn)
                    Case "NAMEP"
                        TextColumn.HeaderText = "Наименование иностранного контрагента"
                        TextColumn.MappingName = "NAMEP"
                        TextColumn.Width = 160
                        TableStyle.GridColumnStyles.Add(TextColumn)

                    Case "KODS"
                        TextColumn.HeaderText = "Код страны"
                        TextColumn.MappingName = "KODS"
                        TextColumn.Width = 100
                        TextColumn.Alignment = HorizontalAlignment.Center
                        TableStyle.GridColumnStyles.Add(TextColumn)
                End Select
            Next

            ' The style is attached only after all column styles are added, replacing any style
            ' left from an earlier call.
            gridPS_DOG_NPP.TableStyles.Clear()
            gridPS_DOG_NPP.TableStyles.Add(TableStyle)

            ' Selects the grid's current row only when the result has at least one row and the
            ' grid reports a valid current index.
            If gridPS_DOG_NPP.CurrentRowIndex >= 0 AndAlso DS.Tables(0).Rows.Count > 0 Then
                gridPS_DOG_NPP.Select(gridPS_DOG_NPP.CurrentRowIndex)
            End If
        Catch exc As Exception
            ' Unlike the other read methods, this one shows only the exception message, not the
            ' full exception text.
            Call MsgError("Ошибка при выполнении процедуры DOGOVOR_SELECT_LIST_PS." & vbCrLf & exc.Message.ToString(), Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub


End Class
