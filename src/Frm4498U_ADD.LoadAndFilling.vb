' Sets up the violation entry form when it opens and fills its read-only bank and resident panels
' from stored procedures. The form copies the selected grid row (Row) into the violation fields,
' and turns the chosen reference document into SQL text fragments for the caller. Load fills the
' resident list, the document types and the currencies before anything else, because FillViolation
' picks combo items by their text and by position in DS_Residents. FillBanks and FillResident both
' close the shared gConString in Finally. FillIDForRefereceDoc returns values that are already
' quoted or set to the word NULL.
Imports System.Data.SqlClient

Partial Public Class Frm4498U_ADD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Three modes are chosen from the flags. VIOLATION_EDIT gives correction. Otherwise
    ''' VIOLATION_ADD gives a new violation, and with neither flag set the form adds a norm of a
    ''' normative legal act. PrReadOnly then hides saving in any mode.
    ''' </summary>
    Private Sub Frm4498U_ADD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        tab4498U_D.SelectedTab = tabVIOLATION
        ' Disposing the tab page removes it from the tab control for the rest of this form's life.
        Me.TabNotVisible.Dispose()

        ' Audit users can open the form and look at it, but cannot save.
        If BCCAS.Current.User.IsAUDIT Then
            BtnAdd.Enabled = False
        End If

        ' The act number, act date and point fields stay read-only here. They are filled from Row
        ' only in correction mode and are cleared in the add modes.
        tbN_ACCEPT_AKT.Enabled = False
        tbD_ACCEPT_AKT.Enabled = False
        tbN_PUNKT.Enabled = False

        ' очистка списка Резидентов
        cmbResident.Items.Clear()
        Me.DS_Residents.Clear()
        'чтение списка Резидентов
        If Read_ResidentsFor308P(Me.cmbResident, Me.DS_Residents) <> 0 Then
            cmbResident.Items.Clear()
            Me.btnFindResident.Enabled = False
            Exit Sub
        End If

        cmbDocument.Items.Clear()
        ' The empty first item means no reference document. The other texts must match the Case
        ' labels in FillIDForRefereceDoc after upper-casing, and the SPR_TYPE values found by
        ' FindStringExact in FillViolation.
        cmbDocument.Items.Add("")
        cmbDocument.Items.Add("Платеж")
        cmbDocument.Items.Add("Справка о валютных операциях")
        cmbDocument.Items.Add("Справка о подтверждающих документах")
        cmbDocument.Items.Add("Справка о поступлении валюты РФ")
        cmbDocument.Items.Add("УК")
        cmbDocument.Items.Add("Заявление о внесении изменений в раздел I ВБК")

        cmbKOD_VAL.Items.Clear()
        Me.tbNameVal.Text = ""
        'Чтение валют
        If VALWRead(Me.cmbKOD_VAL) = 0 Then

            cmbKOD_VAL.SelectedIndex = -1
            tbNameVal.Text = ""

            ' Contracts are loaded only when a resident already shows in the combo text. Otherwise
            ' cmbPS stays empty, and a later FindStringExact on it returns -1.
            If cmbResident.Text.Trim.Length > 0 Then
                cmbPS.Items.Clear()
                Me.DS_PS.Clear()
                ' The resident id is taken from the DS_Residents row at the same position as the
                ' combo selection. Read_ResidentsFor308P therefore has to fill the combo and the
                ' dataset in the same order.
                If Read_PS_By_Resident(Me.cmbPS, Me.DS_PS, Me.DS_Residents.Tables(0).Rows.Item(cmbResident.SelectedIndex).Item("RESIDENT_ID")) = 0 Then
                    cmbPS.SelectedIndex = -1
                End If

            End If

            Call FillBanks()

            If Not VIOLATION_EDIT Then

                BtnAdd.Text = "Добавить"

                ' Both add modes need a client chosen in the main window. Without one the form
                ' shows a message and stops, with the title still unset.
                If MDI.CurrentID.RESIDENT_ID = 0 Then
                    MsgError("Выберите Клиента Банка.", Me.Text)
                    Exit Sub
                End If

                tbN_ACCEPT_AKT.Text = ""
                tbD_ACCEPT_AKT.Text = ""
                tbN_PUNKT.Text = ""

                If VIOLATION_ADD Then

                    Text = "Добавление нарушения"

                    ' When the filter is the name "<все>", no resident is preselected. An
                    ' exact-name lookup that fails returns -1 and leaves nothing selected.
                    If NAMER <> "<все>" Then cmbResident.SelectedIndex = cmbResident.FindStringExact(NAMER)
                Else
                    Text = "Добавление нормы нормативного правового акта"

                    ' In norm mode the resident and violation data come from Row without the act
                    ' fields, and the user cannot change them or pick a reference document.
                    Me.grbResident.Enabled = False
                    Me.grbVioletion.Enabled = False

                    Call FillViolation(False)
                    Call FillResident(Row.Cells("RESIDENT_ID").FormattedValue.ToString)
                    Me.gbDocForReference.Enabled = False

                End If
                cmbResident.Select()
            Else

                Text = "Коррекция нарушения"
                BtnAdd.Text = "Записать"
                ' Correction mode copies the act fields as well, then locks the resident so that
                ' the edited record stays tied to it.
                Call FillViolation(True)
                Call FillResident(Row.Cells("RESIDENT_ID").FormattedValue.ToString)

                tbN_ACCEPT_AKT.Text = Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString
                tbD_ACCEPT_AKT.Text = Row.Cells("D_ACCEPT_AKT").FormattedValue.ToString
                tbN_PUNKT.Text = Row.Cells("N_PUNKT").FormattedValue.ToString

                cmbResident.Enabled = False
                btnFindResident.Enabled = False
                cmbKOD_VAL.Select()

            End If
            tab4498U_D.SelectedTab = tabVIOLATION
            ' The read-only suffix is appended after the mode title, for example "Коррекция
            ' нарушения (документ закрыт для редактирования)".
            If PrReadOnly = True Then
                Me.BtnAdd.Visible = False
                Me.Text = Me.Text & " (документ закрыт для редактирования)"
            End If

            SetLabelsBold(Me)
        End If
    End Sub

#Region " Процедуры для верхней части формы "

    ''' <summary>
    ''' Reads the single bank gBANK_ID and copies five columns into text boxes; a DBNull column
    ''' becomes empty text and any other value is trimmed. An empty result set makes Rows(0) throw.
    ''' That error, like any other, is shown with the full exception text, and boxes filled before
    ''' the failure keep their new values.
    ''' </summary>
    Private Sub FillBanks()

        Dim DS As New DataSet

        Try
            ' чтение банка
            Dim DA As New SqlDataAdapter("EXECUTE BANKS_SELECT_BY_ID  @BANK_ID     = " + gBANK_ID.ToString, gConString)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            If IsDBNull(DS.Tables(0).Rows(0).Item("NAMEB")) = True Then
                tbBankName.Text = ""
            Else
                tbBankName.Text = Trim(DS.Tables(0).Rows(0).Item("NAMEB"))
            End If

            If IsDBNull(DS.Tables(0).Rows(0).Item("NAMEB_S")) = True Then
                tbNAMEB_S.Text = ""
            Else
                tbNAMEB_S.Text = Trim(DS.Tables(0).Rows(0).Item("NAMEB_S"))
            End If


            If IsDBNull(DS.Tables(0).Rows(0).Item("REGNB")) = True Then
                tbBankRegNumber.Text = ""
            Else
                tbBankRegNumber.Text = Trim(DS.Tables(0).Rows(0).Item("REGNB"))
            End If


            If IsDBNull(DS.Tables(0).Rows(0).Item("OKATO")) = True Then
                tbOKATO.Text = ""
            Else
                tbOKATO.Text = Trim(DS.Tables(0).Rows(0).Item("OKATO"))
            End If

            If IsDBNull(DS.Tables(0).Rows(0).Item("BIK")) = True Then
                tbBankBIK.Text = ""
            Else
                tbBankBIK.Text = Trim(DS.Tables(0).Rows(0).Item("BIK"))
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы BANKS." + vbNewLine + ex.ToString, "Сообщение об ошибке")
        Finally
            ' The shared connection is closed whether the read succeeded or failed.
            gConString.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Reads one resident by id and the user's set through parameters, then fills the resident
    ''' panel. If no row comes back the user is asked to pick a client, and the panel keeps whatever
    ''' it showed before.
    ''' </summary>
    Private Sub FillResident(ByVal RESIDENT_ID As String)

        Dim DS As New DataSet

        Try
            ' чтение Резидента

            Dim DA As New SqlDataAdapter("EXECUTE RESIDENTS_SELECT_BY_ID  @BANK_ID     = " + gBANK_ID.ToString + _
                                         ",  @RESIDENT_ID = @RESIDENT_ID,  @NSET        = @NSET", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID.ToString)
            ' A Nothing gUserNSet is sent as empty text.
            DA.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then

                If IsDBNull(DS.Tables(0).Rows(0).Item("NAMER")) = True Then
                    tbName.Text = ""
                Else
                    tbName.Text = Trim(DS.Tables(0).Rows(0).Item("NAMER"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("NAMER_S")) = True Then
                    tbNAMER_S.Text = ""
                Else
                    tbNAMER_S.Text = Trim(DS.Tables(0).Rows(0).Item("NAMER_S"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("INN")) = True Then
                    tbINN.Text = ""
                Else
                    tbINN.Text = Trim(DS.Tables(0).Rows(0).Item("INN"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("NAME_PR_REZ")) = True Then
                    tbPR_REZ.Text = ""
                Else
                    tbPR_REZ.Text = Trim(DS.Tables(0).Rows(0).Item("NAME_PR_REZ"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("NAME_TYPE")) = True Then
                    tbTYPE.Text = ""
                Else
                    tbTYPE.Text = Trim(DS.Tables(0).Rows(0).Item("NAME_TYPE"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("KIO")) = True Then
                    tbKIO.Text = ""
                Else
                    tbKIO.Text = Trim(DS.Tables(0).Rows(0).Item("KIO"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("KPP")) = True Then
                    tbKPP.Text = ""
                Else
                    tbKPP.Text = Trim(DS.Tables(0).Rows(0).Item("KPP"))
                End If


                If IsDBNull(DS.Tables(0).Rows(0).Item("PLACE_GREG")) = True Then
                    tbPLACE_GREG.Text = ""
                Else
                    tbPLACE_GREG.Text = Trim(DS.Tables(0).Rows(0).Item("PLACE_GREG"))
                End If


                If IsDBNull(DS.Tables(0).Rows(0).Item("KSTR")) = True Then
                    tbCountry.Text = ""
                Else
                    tbCountry.Text = Trim(DS.Tables(0).Rows(0).Item("KSTR"))
                End If


                If IsDBNull(DS.Tables(0).Rows(0).Item("NAME_KSTR")) = True Then
                    tbNameCountry.Text = ""
                Else
                    tbNameCountry.Text = Trim(DS.Tables(0).Rows(0).Item("NAME_KSTR"))
                End If

                ' The address caption depends on the resident type. "U" labels the first address
                ' as location, and every other value labels it as place of residence.
                If DS.Tables(0).Rows(0).Item("TYPE") = "U" Then
                    txtADRESS.Text = "Место нахождения"
                Else
                    txtADRESS.Text = "Адрес места жительства"
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("ADRESS")) = True Then
                    tbADRESS.Text = ""
                Else
                    tbADRESS.Text = Trim(DS.Tables(0).Rows(0).Item("ADRESS"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("LIVE_ADRESS")) = True Then
                    tbLIVE_ADRESS.Text = ""
                Else
                    tbLIVE_ADRESS.Text = Trim(DS.Tables(0).Rows(0).Item("LIVE_ADRESS"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("POST_ADRESS")) = True Then
                    tbPOST_ADRESS.Text = ""
                Else
                    tbPOST_ADRESS.Text = Trim(DS.Tables(0).Rows(0).Item("POST_ADRESS"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("ID_KOD_308P")) = True Then
                    ' This box is filled from the ID_KOD_308P column.
                    tbID_KOD_4498U.Text = ""
                Else
                    tbID_KOD_4498U.Text = Trim(DS.Tables(0).Rows(0).Item("ID_KOD_308P"))

                End If

                ' Series and number are joined with no separator, and DBNull.ToString gives empty
                ' text, so a missing part simply drops out. For example, "4500" and "123456" give
                ' "4500123456", and a null series gives "123456".
                tbID_SERIA_NUMBER.Text = DS.Tables(0).Rows(0).Item("ID_SERIA").ToString & DS.Tables(0).Rows(0).Item("ID_NUMBER").ToString

                If IsDBNull(DS.Tables(0).Rows(0).Item("ID_PLACE")) = True Then
                    tbID_PLACE.Text = ""
                Else
                    tbID_PLACE.Text = Trim(DS.Tables(0).Rows(0).Item("ID_PLACE"))
                End If

                If IsDBNull(DS.Tables(0).Rows(0).Item("ID_DATE")) = True Then
                    tbID_DATE.Text = ""
                Else
                    ' The date is shown as a two-digit day, a two-digit month and a four-digit
                    ' year separated by dots.
                    tbID_DATE.Text = Format(DS.Tables(0).Rows(0).Item("ID_DATE"), "dd.MM.yyyy")
                End If

            Else
                MsgError("Выберите Клиента Банка.", Me.Text)
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы RESIDENTS." + vbNewLine + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Sub

#End Region

#Region " Процедуры для нижней части формы "

    ''' <summary>
    ''' Copies the cells of Row into the violation controls. Combo items are chosen by exact text,
    ''' so cmbResident, cmbDocument, cmbKOD_VAL and cmbPS must already be filled. A lookup that
    ''' finds nothing sets the index to -1.
    ''' </summary>
    Private Sub FillViolation(ByVal WithAkt As Boolean)

        Dim I As Integer

        ' A linear search compares the trimmed resident id with the row's id. If nothing matches,
        ' the current selection is left as it is.
        For I = 0 To DS_Residents.Tables(0).Rows.Count - 1
            If Trim(DS_Residents.Tables(0).Rows(I).Item("RESIDENT_ID")) = Row.Cells("RESIDENT_ID").FormattedValue.ToString Then
                cmbResident.SelectedIndex = I
                Exit For
            End If
        Next


        ' An empty document type leaves the document combo unchanged and does not select the blank
        ' item.
        If Row.Cells("SPR_TYPE").FormattedValue.ToString.Trim.Length > 0 Then
            cmbDocument.SelectedIndex = cmbDocument.FindStringExact(Row.Cells("SPR_TYPE").FormattedValue.ToString.Trim)
        End If
        tbDATE_VIOLATION.Text = Row.Cells("DATE_VIOLATION").FormattedValue.ToString

        If Row.Cells("DATE_DEF_VIOLATION").FormattedValue.ToString.Trim.Length > 0 Then
            tbDATE_DEF_VIOLATION.Text = Row.Cells("DATE_DEF_VIOLATION").FormattedValue.ToString
        Else
            tbDATE_DEF_VIOLATION.Text = ""
        End If

        cmbKOD_VAL.SelectedIndex = cmbKOD_VAL.FindStringExact(Row.Cells("KOD_VAL").FormattedValue.ToString.Trim)

        tbSUM_VIOLATION.Text = Row.Cells("SUM_VIOLATION").FormattedValue.ToString
        tbPRIM.Text = Row.Cells("PRIM").FormattedValue.ToString

        ' The contract is found by its number text in cmbPS. That list was filled at load only if
        ' a resident was shown then.
        cmbPS.SelectedIndex = cmbPS.FindStringExact(Row.Cells("N_PS").FormattedValue.ToString.Trim)
        If Row.Cells("D_PS").FormattedValue.ToString.Trim.Length > 0 Then
            tbD_PS.Text = Row.Cells("D_PS").FormattedValue.ToString
        Else
            tbD_PS.Text = ""
        End If


        If Row.Cells("D_KONTR").FormattedValue.ToString.Trim.Length > 0 Then
            tbD_KONTR.Text = Row.Cells("D_KONTR").FormattedValue.ToString
        Else
            tbD_KONTR.Text = ""
        End If

        tbN_KONTR.Text = Row.Cells("N_KONTR").FormattedValue.ToString

        ' Only correction mode passes True. Norm mode leaves the act fields cleared.
        If WithAkt = True Then
            tbN_ACCEPT_AKT.Text = Row.Cells("N_ACCEPT_AKT").FormattedValue.ToString
            tbD_ACCEPT_AKT.Text = Row.Cells("D_ACCEPT_AKT").FormattedValue.ToString
            tbN_PUNKT.Text = Row.Cells("N_PUNKT").FormattedValue.ToString
        End If

    End Sub

    ''' <summary>
    ''' Returns eight ByRef values as text ready to splice into SQL. SPR_TYPE is a quoted literal
    ''' such as 'OPLATA', and the ids are the formatted cells of the current row of the grid that
    ''' matches the document type. Every value that is not used is the word NULL. Each grid read
    ''' needs that grid to have a current row.
    ''' </summary>
    Private Sub FillIDForRefereceDoc(ByRef SPR_TYPE As String, _
                                     ByRef SPR_NUMBER As String, _
                                     ByRef SPR_NPP As String, _
                                     ByRef VO_ID As String, _
                                     ByRef PD_ID As String, _
                                     ByRef OPL_ID As String, _
                                     ByRef PS_ID As String, _
                                     ByRef MOD_ID As String)

        ' The test needs a chosen document and GridCount above zero; otherwise all eight values
        ' become NULL. Both sides are compared upper-cased, so "Платеж" becomes "ПЛАТЕЖ" and
        ' matches the first Case. Text that matches no Case leaves every argument as the caller
        ' passed it.
        If cmbDocument.Text.Trim.Length > 0 And GridCount > 0 Then
            Select Case cmbDocument.Text.Trim.ToUpper

                Case "Платеж".ToUpper
                    SPR_TYPE = "'OPLATA'"
                    SPR_NUMBER = "NULL"
                    SPR_NPP = "NULL"
                    PS_ID = "NULL"
                    OPL_ID = GridOplata.CurrentRow.Cells("OPL_ID").FormattedValue.ToString
                    MOD_ID = "NULL"
                    VO_ID = "NULL"
                    PD_ID = "NULL"


                Case "Справка о валютных операциях".ToUpper
                    SPR_TYPE = "'SPR_VAL_OPR'"
                    SPR_NUMBER = "NULL"
                    SPR_NPP = "NULL"
                    PS_ID = "NULL"
                    OPL_ID = "NULL"
                    MOD_ID = "NULL"
                    VO_ID = GridVO.CurrentRow.Cells("VO_ID").FormattedValue.ToString
                    PD_ID = "NULL"

                Case "Справка о подтверждающих документах".ToUpper
                    SPR_TYPE = "'SPR_CONFIRM'"
                    SPR_NUMBER = "NULL"
                    SPR_NPP = "NULL"
                    PS_ID = "NULL"
                    OPL_ID = "NULL"
                    MOD_ID = "NULL"
                    VO_ID = "NULL"
                    PD_ID = GridPD.CurrentRow.Cells("PD_ID").FormattedValue.ToString


                Case "Справка о поступлении валюты РФ".ToUpper
                    ' The RF case sets three ids. PS_ID tests the raw Value for DBNull because a
                    ' formatted DBNull cell gives empty text, not NULL.
                    SPR_TYPE = "'SPR_RUB'"
                    SPR_NUMBER = GridRF.CurrentRow.Cells("RF_SPR_ID").FormattedValue.ToString
                    SPR_NPP = GridRF.CurrentRow.Cells("RF_NPP").FormattedValue.ToString
                    If IsDBNull(GridRF.CurrentRow.Cells("RF_PS_ID").Value) Then
                        PS_ID = "NULL"
                    Else
                        PS_ID = GridRF.CurrentRow.Cells("RF_PS_ID").FormattedValue.ToString
                    End If

                    OPL_ID = "NULL"
                    MOD_ID = "NULL"
                    VO_ID = "NULL"
                    PD_ID = "NULL"

                Case "УК".ToUpper
                    SPR_TYPE = "'PS'"
                    SPR_NUMBER = "NULL"
                    SPR_NPP = "NULL"
                    ' The UK case sends only the contract id, which may be NULL when the grid cell
                    ' holds DBNull.
                    If IsDBNull(GridUK.CurrentRow.Cells("UK_PS_ID").Value) Then
                        PS_ID = "NULL"
                    Else
                        PS_ID = GridUK.CurrentRow.Cells("UK_PS_ID").FormattedValue.ToString
                    End If

                    OPL_ID = "NULL"
                    MOD_ID = "NULL"
                    VO_ID = "NULL"
                    PD_ID = "NULL"
                ' The amendment case sends both the contract id and the amendment id, with no
                ' DBNull check on either.
                Case "Заявление о внесении изменений в раздел I ВБК".ToUpper
                    SPR_TYPE = "'PS_MOD'"
                    SPR_NUMBER = "NULL"
                    SPR_NPP = "NULL"
                    PS_ID = GridMOD.CurrentRow.Cells("MOD_PS_ID").FormattedValue.ToString
                    OPL_ID = "NULL"
                    MOD_ID = GridMOD.CurrentRow.Cells("MOD_ID").FormattedValue.ToString
                    VO_ID = "NULL"
                    PD_ID = "NULL"
            End Select
        Else
            SPR_TYPE = "NULL"
            SPR_NUMBER = "NULL"
            SPR_NPP = "NULL"
            PS_ID = "NULL"
            OPL_ID = "NULL"
            MOD_ID = "NULL"
            VO_ID = "NULL"
            PD_ID = "NULL"

        End If
    End Sub

#End Region

End Class
