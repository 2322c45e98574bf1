' Fills the lookup lists on the payment form's tabs, turns the account-abroad fields on and off
' with their flag, and runs the database checks and resets used while a payment is entered. Each
' list method runs its selection procedure for the current bank and _resident_id and puts a blank
' row with id -1 on top. It then rebinds the combo box and selects either the requested id or,
' when given 0, the value chosen before. The partner bank list reads the selected partner, so the
' partner list must be set first. The checks read _opl_id and _userOperation.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Message

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

#Region " Списки вкладок (как в FrmOplata_VBKD и FrmPDD) "

    ''' <summary>
    ''' Заполнение ComboBox Счётов за рубежом. 0 keeps the previous choice, any other id selects it.
    ''' </summary>
    Private Sub FillTab_ZarubezhSchet(Optional ByVal zarubezhSchetID As Integer = 0)
        Dim sqlCmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.ZARUBEZH_SCHET_SELECT", CommandType.StoredProcedure)
        sqlCmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)

        Dim ret As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)
        If ret.Status <> BCCAS.Security.ExecuteCommandStatus.Completed Then
            BCCAS.Message.Error("Ошибка чтения информации Счётов за рубежом.", ret.Error, "Счета за рубежом")
        End If

        ' The blank row with SCHET_ID -1 gives the list an empty choice at index 0. Because of it,
        ' Items.Count > 1 means at least one real account exists.
        Dim row As DataRow = ret.DT.NewRow()
        row("SCHET_ID") = -1
        row("N_SCHET") = ""
        ret.DT.Rows.InsertAt(row, 0)

        ' The old choice is read before rebinding, because setting DataSource changes the
        ' selection. A list with nothing selected gives 0.
        Dim selectedValue As Integer = If(cmbZARUBEZH_SCHET.SelectedValue, 0)
        cmbZARUBEZH_SCHET.DataSource = ret.DT
        ' Clearing the index and then asking for -1 lands on the blank row. That is the state left
        ' when no id is found below.
        cmbZARUBEZH_SCHET.SelectedIndex = -1
        cmbZARUBEZH_SCHET.SelectedValue = -1
        ' Example: the list showed account 12 and the call passes 0, so 12 is selected again if
        ' the new rows still hold it. Called with a new id such as 15, that id is selected
        ' instead.
        If zarubezhSchetID = 0 Then
            If selectedValue <> 0 Then cmbZARUBEZH_SCHET.SelectedValue = selectedValue
        Else
            cmbZARUBEZH_SCHET.SelectedValue = zarubezhSchetID
        End If

        ' Find is enabled only while the list itself is enabled and holds a real account.
        ' Tuner_PRIZ_OUT uses the same rule.
        btnZarubezhSchet_Find.Enabled = cmbZARUBEZH_SCHET.Enabled And cmbZARUBEZH_SCHET.Items.Count > 1
    End Sub

    ''' <summary>
    ''' Заполнение ComboBox Контрагентов (нерезидентов). 0 keeps the previous choice.
    ''' </summary>
    Private Sub FillTabIn_Partner(Optional ByVal partnerID As Integer = 0)
        Dim sqlCmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_SELECT", CommandType.StoredProcedure)
        sqlCmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)

        Dim ret As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)
        If ret.Status <> BCCAS.Security.ExecuteCommandStatus.Completed Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы IN_PART.", ret.Error, Me.Text)
        End If

        ' The blank PARTNER_ID -1 row is the same value that FillTabIn_Partner_Bank sends when no
        ' partner is selected.
        Dim row As DataRow = ret.DT.NewRow()
        row("PARTNER_ID") = -1
        row("NAMEP") = ""
        ret.DT.Rows.InsertAt(row, 0)

        Dim selectedValue As Integer = If(cmbListInPartner.SelectedValue, 0)
        cmbListInPartner.DataSource = ret.DT
        cmbListInPartner.SelectedIndex = -1
        cmbListInPartner.SelectedValue = -1
        If partnerID = 0 Then
            If selectedValue <> 0 Then cmbListInPartner.SelectedValue = selectedValue
        Else
            cmbListInPartner.SelectedValue = partnerID
        End If

        ' Unlike the account list, this depends only on having at least one real partner.
        btnFindInPartner.Enabled = cmbListInPartner.Items.Count > 1
    End Sub

    ''' <summary>
    ''' Заполнение ComboBox Банков выбранного контрагента. 0 keeps the previous choice, -1 selects
    ''' the blank row.
    ''' </summary>
    Private Sub FillTabIn_Partner_Bank(Optional ByVal inPartBankID As Integer = 0)
        Dim sqlCmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.IN_PART_BANKS_SELECT", CommandType.StoredProcedure)
        sqlCmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        ' The banks are those of the partner selected now. Nothing selected sends -1, the blank
        ' row's id.
        sqlCmd.Parameters.AddWithValue("@PARTNER_ID", If(cmbListInPartner.SelectedValue, -1))

        Dim ret As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)
        If ret.Status <> BCCAS.Security.ExecuteCommandStatus.Completed Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы IN_PART_BANKS.", ret.Error, Me.Text)
        End If

        Dim row As DataRow = ret.DT.NewRow()
        row("IN_PART_BANK_ID") = -1
        row("NAMEB") = ""
        ret.DT.Rows.InsertAt(row, 0)

        Dim selectedValue As Integer = If(cmbIN_PART_BANK.SelectedValue, 0)
        cmbIN_PART_BANK.DataSource = ret.DT
        cmbIN_PART_BANK.SelectedIndex = -1
        cmbIN_PART_BANK.SelectedValue = -1
        If inPartBankID = 0 Then
            If selectedValue <> 0 Then cmbIN_PART_BANK.SelectedValue = selectedValue
        Else
            cmbIN_PART_BANK.SelectedValue = inPartBankID
        End If

        btnFindInPartBank.Enabled = cmbIN_PART_BANK.Items.Count > 1
    End Sub

    ''' <summary>
    ''' Заполнение ComboBox Третьих лиц. 0 keeps the previous choice.
    ''' </summary>
    Private Sub FillTabThird_Party(Optional ByVal thirdPartyID As Integer = 0)
        Dim sqlCmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_SELECT", CommandType.StoredProcedure)
        sqlCmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)

        Dim ret As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)
        If ret.Status <> BCCAS.Security.ExecuteCommandStatus.Completed Then
            BCCAS.Message.Error("Ошибка чтения информации Третьих лиц.", ret.Error, "Третьи лица")
            ' Unlike the other lists, a failed read returns here, so the list keeps its previous
            ' rows and selection.
            Exit Sub
        End If

        Dim row As DataRow = ret.DT.NewRow()
        row("THIRD_PARTY_ID") = -1
        row("NAME") = ""
        ret.DT.Rows.InsertAt(row, 0)

        Dim selectedValue As Integer = If(cmbTHIRD_PARTY.SelectedValue, 0)
        cmbTHIRD_PARTY.DataSource = ret.DT
        cmbTHIRD_PARTY.SelectedIndex = -1
        cmbTHIRD_PARTY.SelectedValue = -1
        If thirdPartyID = 0 Then
            If selectedValue <> 0 Then cmbTHIRD_PARTY.SelectedValue = selectedValue
        Else
            cmbTHIRD_PARTY.SelectedValue = thirdPartyID
        End If

        btnFindThirdParty.Enabled = cmbTHIRD_PARTY.Items.Count > 1
    End Sub

#End Region

#Region " Признак расчётов через счета за пределами РФ "

    ''' <summary>
    ''' The account-abroad fields are open while the flag for settlement through the resident's
    ''' accounts abroad is set; the country of the bank only while no account abroad is chosen.
    ''' </summary>
    Private Sub Tuner_PRIZ_OUT()
        ' Example: with the flag on and the blank row or nothing chosen (index 0 or -1), the
        ' country fields are open. Choosing an account at index 1 or above closes them. With the
        ' flag off, every field here is closed.
        Dim blnOut As Boolean = chkPRIZ_OUT.Checked

        txtZarubezhSchet.Enabled = blnOut
        tbZarubezhSchet_BankName.Enabled = blnOut
        tbZarubezhSchet_SWIFT.Enabled = blnOut
        cmbZARUBEZH_SCHET.Enabled = blnOut
        btnZarubezhSchet_Add.Enabled = blnOut
        ' Find also needs a real account behind the blank row.
        btnZarubezhSchet_Find.Enabled = blnOut And cmbZARUBEZH_SCHET.Items.Count > 1

        cmbKODS_IN_BANK.Enabled = blnOut And cmbZARUBEZH_SCHET.SelectedIndex <= 0
        txtKodsInBank.Enabled = blnOut And cmbZARUBEZH_SCHET.SelectedIndex <= 0
        cmbKodsInBank_CountryName.Enabled = blnOut And cmbZARUBEZH_SCHET.SelectedIndex <= 0
    End Sub

    Private Sub chkPRIZ_OUT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPRIZ_OUT.CheckedChanged
        Tuner_PRIZ_OUT()
    End Sub

#End Region

#Region " Чтение и проверки "

    ''' <summary>
    ''' Reads the contract number and the old PS number of the chosen PS into the given fields.
    ''' </summary>
    Private Sub ReadPS_NKONTR_NPSOLD(ByVal psID As Integer, ByVal tbNKONTR As TextBox, ByVal tbNPSOLD As TextBox)
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_SELECT_BY_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", psID)
        End With

        Dim eqi As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If eqi.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения информации о Паспорте сделки.", eqi.Error, Me.Text)
            Return
        End If

        ' No PS row clears both fields rather than leaving the previous PS's values.
        If eqi.DT.Rows.Count = 0 Then
            tbNKONTR.Text = ""
            tbNPSOLD.Text = ""
            Return
        End If

        tbNKONTR.Text = eqi.DT.Rows(0)("N_KONTR").ToString.Trim
        ' N_PS_OLD is read only when the result has that column. Otherwise the field is blanked.
        tbNPSOLD.Text = If(eqi.DT.Columns.Contains("N_PS_OLD"), eqi.DT.Rows(0)("N_PS_OLD").ToString.Trim, "")
    End Sub

    ''' <summary>
    ''' Asks the database whether the payment's sum in the currency exceeds the limit above which
    ''' the service information is needed: 1 - needed, 0 - not needed, -1 - not checked (no sum
    ''' or currency, or an error).
    ''' </summary>
    Private Function CheckNeedPrimUslug() As Integer
        ' With no sum or no currency, nothing is sent to the database and -1 is returned.
        If tbSUM_VAL.Text.Trim.Length = 0 Or cmbKOD_VAL.Text.Trim.Length = 0 Then Return -1

        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_CHECK_NEED_PRIM_USLUG", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@KOD_VAL", cmbKOD_VAL.Text.Trim)
            ' Spaces are removed and the comma becomes a point before Val. For example, "1 234,56"
            ' becomes "1234.56", which gives 1234.56. Val stops at the first character it cannot
            ' read.
            .AddWithValue("@SUM_VAL", CDec(Val(tbSUM_VAL.Text.Trim.Replace(" ", "").Replace(",", "."))))
            ' A typed date is parsed as dd.MM.yyyy. An empty one sends gBaseDate.
            .AddWithValue("@D_VAL", If(tbD_VAL.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(tbD_VAL.Text.Trim, "dd.MM.yyyy")), CObj(gBaseDate)))
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        Dim eci As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If eci.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при выполнении процедуры OPLATA_CHECK_NEED_PRIM_USLUG.", eci.Error, Me.Text)
            Return -1
        End If
        ' A NULL result counts as 0, meaning not needed.
        Return If(IsDBNull(cmd.Parameters("@RC").Value), 0, CInt(cmd.Parameters("@RC").Value))
    End Function

    ''' <summary>
    ''' False, with a message, when another payment of the bank already holds the PLAT_GUID typed.
    ''' </summary>
    Private Function CheckExistPLAT_GUID() As Boolean
        ' An empty PLAT_GUID is not checked and passes.
        If tbPLAT_GUID.Text.Trim.Length = 0 Then Return True

        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_CHECK_PLAT_GUID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            ' NULL is sent for a new payment or an id of 0. When editing, the payment's own id is
            ' sent.
            .AddWithValue("@OPL_ID", If(_userOperation = Action.Insert Or _opl_id = 0, CObj(DBNull.Value), CObj(_opl_id)))
            .AddWithValue("@PLAT_GUID", tbPLAT_GUID.Text.Trim)
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        Dim eci As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If eci.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка при выполнении процедуры OPLATA_CHECK_PLAT_GUID.", eci.Error, Me.Text)
            ' A failed call counts as a failed check, after its message.
            Return False
        End If
        ' Any nonzero @RC means the PLAT_GUID is already taken.
        If Not IsDBNull(cmd.Parameters("@RC").Value) AndAlso CInt(cmd.Parameters("@RC").Value) <> 0 Then
            BCCAS.Message.Information("Платёж с таким PLAT_GUID уже существует в базе данных.", Me.Text)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Потоковый ввод: after a payment is added, the entry fields are cleared for the next one.
    ''' Answering No keeps every field except the ISB id, which is blanked in both cases.
    ''' </summary>
    Private Sub ClearFields()
        ' Both branches blank tbU_ISB_ID and tbPLAT_GUID, so the next payment starts without the
        ' previous one's ids.
        If Message.Question("Очистить информацию в полях ввода?", "Потоковый ввод", True) = Windows.Forms.DialogResult.No Then
            tbU_ISB_ID.Text = ""
            tbPLAT_GUID.Text = ""
            Return
        End If

        tbNPP.Text = ""
        ' Combo boxes are reset through SelectedIndex -1, while the receiving currency pair is
        ' reset through its text.
        cmbNumSchet.SelectedIndex = -1
        cmbKODOP.SelectedIndex = -1
        tbKODOP.Text = ""
        cmbVALP.SelectedIndex = -1
        cmbNameVALP.SelectedIndex = -1
        tbSUMP.Text = ""
        cmbVALK.Text = ""
        cmbNameVALK.Text = ""
        tbSUMK.Text = ""
        tbD_PLAT.Text = ""
        tbN_PLAT.Text = ""
        tbD_REFER.Text = ""
        tbN_REFER.Text = ""
        tbPRIM.Text = ""
        chkKOR.Checked = False
        tbN_KOR.Text = ""
        tbPLAT_GUID.Text = ""
        tbU_ISB_ID.Text = ""
        tbD_LOAD.Text = ""
        tbD_AUTHORISE.Text = ""
        ' Runs the form's own clear button handler after these fields are emptied.
        btnClear.PerformClick()
    End Sub

#End Region

#Region " Обработчики "

    Private Sub BtnAutor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAutor.Click
        ' The caption is the state: True authorises and False cancels. It flips only when
        ' Authorise reports success.
        If FrmMDI_OPLATA.Authorise(_resident_id, _opl_id, CInt(Val(tbNPP.Text.Trim)), BCCAS.Convert.Date.FromString(tbD_REFER.Text, "dd.MM.yyyy"), BtnAutor.Text = "Авторизовать") Then
            If BtnAutor.Text = "Авторизовать" Then
                BtnAutor.Text = "Отменить авторизацию"
            Else
                BtnAutor.Text = "Авторизовать"
            End If
        End If
    End Sub

    Private Sub btnAddInPartner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddInPartner.Click
        ' -1 is passed as the dialog's partner id together with Action.Insert.
        Using F As New FrmIn_PartnerD(Action.Insert, _resident_id, -1)
            F.ShowDialog()
            ' A NewPARTNER_ID above 0 means the dialog saved a counterparty.
            If F.NewPARTNER_ID > 0 Then
                ' Refills the partner list and selects the counterparty just saved.
                FillTabIn_Partner(F.NewPARTNER_ID)
            End If
        End Using
    End Sub

    Private Sub cmbPS_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPS.LostFocus
        ' Blank text drops the selection, so the PS chosen before is not kept behind an empty box.
        If cmbPS.Text.Trim.Length = 0 Then
            cmbPS.SelectedIndex = -1
        End If
    End Sub

#End Region

End Class
