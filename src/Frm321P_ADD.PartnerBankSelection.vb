' Lets the user pick a foreign counterparty and its bank, and fills the operation fields of the
' form from the selected grid row. When the current grid row changes, cmbDocument decides which
' grid columns feed the direction, date, currency and sum controls. For a payment, the row's
' stored partner id and bank id are looked up in DS_InPart and DS_InPartBank. Both partner and
' bank lists are loaded by stored procedures into these DataSets and shown in combo boxes that
' start with a blank item, so combo index n maps to table row n-1. Selecting a partner fires
' cmbListInPartner_SelectedIndexChanged, which reloads the bank list, so the partner must be
' chosen before the bank id can be matched. Enter-key handlers move focus between fields and tabs.
Imports System.Data.SqlClient

Partial Public Class Frm321P_ADD
    Inherits System.Windows.Forms.Form
#Region " Объявление переменных "
#End Region
#Region " Процедуры и Функции по грид "
    ''' <summary>
    ''' The grid column layout differs per document type, so each branch reads its own column
    ''' indexes. A negative CurrentRowIndex means no row is current and nothing is changed.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub
        GridDoc.Select(GridDoc.CurrentRowIndex)

        ' The date fields are cleared first because some branches never set them, and a value from
        ' the previous row would otherwise stay.
        tbDATA.Text = ""
        tbDATE_DEF_OPER.Text = ""

        ' For a payment, column 2 is the direction, 3 the operation code, 4 the currency, 5 the
        ' sum, 9 the date, 12 the partner id and 13 the partner bank id.
        If cmbDocument.Text.Trim.ToUpper = "ПЛАТЕЖ" Then
            ' FindString matches by prefix, so the row value only needs to start the item text. It
            ' returns -1 when nothing matches, which clears the selection.
            cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(GridDoc(GridDoc.CurrentRowIndex, 2).ToString)
            If Not IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 9)) Then tbDATA.Text = Format(CDate(GridDoc(GridDoc.CurrentRowIndex, 9)), "dd.MM.yyyy")
            cmbKVALW.SelectedIndex = cmbKVALW.FindStringExact(GridDoc(GridDoc.CurrentRowIndex, 4).ToString)
            tbSUM.Text = GridDoc(GridDoc.CurrentRowIndex, 5)
            ' Only currency 643 copies the sum into tbSUM_RUB; any other code, or no match, leaves
            ' the ruble sum empty. The same rule is repeated in every branch below.
            If cmbKVALW.Text.Trim = "643" Then
                tbSUM_RUB.Text = tbSUM.Text
            Else
                tbSUM_RUB.Text = ""
            End If

            ' chkPR_CON is checked only for these six trimmed operation codes. For example,
            ' "01030" checks it, while "01050" or an empty cell unchecks it.
            If GridDoc(GridDoc.CurrentRowIndex, 3).ToString.Trim = "01010" Or GridDoc(GridDoc.CurrentRowIndex, 3).ToString.Trim = "01020" Or GridDoc(GridDoc.CurrentRowIndex, 3).ToString.Trim = "01030" Or GridDoc(GridDoc.CurrentRowIndex, 3).ToString.Trim = "01040" Or GridDoc(GridDoc.CurrentRowIndex, 3).ToString.Trim = "02010" Or GridDoc(GridDoc.CurrentRowIndex, 3).ToString.Trim = "02020" Then
                chkPR_CON.Checked = True
            Else
                chkPR_CON.Checked = False
            End If

            ' ФИО плательщика
            If Not IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 12)) Then
                ' Setting the partner combo fires its SelectedIndexChanged handler, which reloads
                ' DS_InPartBank for that partner. That is why the bank id on the next lines is
                ' matched only after this call.
                ChangeIn_Part(GridDoc(GridDoc.CurrentRowIndex, 12))
            Else
                ' A row without a partner id leaves no partner selected.
                cmbListInPartner.SelectedIndex = -1
            End If
            If Not IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 13)) Then
                ChangeIn_Part_Bank(GridDoc(GridDoc.CurrentRowIndex, 13))
            Else
                cmbIN_PART_BANKS.SelectedIndex = -1
            End If
        Else
            If cmbDocument.Text.Trim.ToUpper = "СПРАВКА О ВАЛЮТНЫХ ОПЕРАЦИЯХ" Then
                ' For the currency-operations certificate, column 5 holds the direction, 7 the
                ' currency and 8 the sum.
                cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(GridDoc(GridDoc.CurrentRowIndex, 5).ToString)
                cmbKVALW.SelectedIndex = cmbKVALW.FindStringExact(GridDoc(GridDoc.CurrentRowIndex, 7).ToString)
                tbSUM.Text = GridDoc(GridDoc.CurrentRowIndex, 8)
                If cmbKVALW.Text.Trim = "643" Then
                    tbSUM_RUB.Text = tbSUM.Text
                Else
                    tbSUM_RUB.Text = ""
                End If
            ElseIf cmbDocument.Text.Trim.ToUpper = "СПРАВКА О ПОДТВЕРЖДАЮЩИХ ДОКУМЕНТАХ" Then
                ' The supporting-documents certificate has no direction. It reads the currency
                ' from column 5 and the sum from column 6.
                cmbDIRECTION.SelectedIndex = -1
                cmbKVALW.SelectedIndex = cmbKVALW.FindStringExact(GridDoc(GridDoc.CurrentRowIndex, 5).ToString)
                tbSUM.Text = GridDoc(GridDoc.CurrentRowIndex, 6)
                If cmbKVALW.Text.Trim = "643" Then
                    tbSUM_RUB.Text = tbSUM.Text
                Else
                    tbSUM_RUB.Text = ""
                End If
            ElseIf cmbDocument.Text.Trim.ToUpper = "СПРАВКА О ПОСТУПЛЕНИИ ВАЛЮТЫ РФ" Then
                ' For the receipt of RF currency, the direction is forced to the first item
                ' starting with "1" and the currency is forced to 643. This makes the ruble copy
                ' below always take the first path.
                cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString("1")
                tbDATA.Text = Format(CDate(GridDoc(GridDoc.CurrentRowIndex, 2)), "dd.MM.yyyy")
                cmbKVALW.Text = "643"
                tbSUM.Text = GridDoc(GridDoc.CurrentRowIndex, 4)
                If cmbKVALW.Text.Trim = "643" Then
                    tbSUM_RUB.Text = tbSUM.Text
                Else
                    tbSUM_RUB.Text = ""
                End If
            ElseIf cmbDocument.Text.Trim.ToUpper = "ПАСПОРТ СДЕЛКИ" Then
                cmbDIRECTION.SelectedIndex = -1
                ' For a deal passport, column 5 is the amount. Only a positive amount fills
                ' currency and sum; for example, 0 clears the currency, sum and ruble sum.
                If CDbl(GridDoc(GridDoc.CurrentRowIndex, 5)) > 0 Then
                    cmbKVALW.SelectedIndex = cmbKVALW.FindStringExact(GridDoc(GridDoc.CurrentRowIndex, 4).ToString.Trim)
                    tbSUM.Text = GridDoc(GridDoc.CurrentRowIndex, 5)
                    If cmbKVALW.Text.Trim = "643" Then
                        tbSUM_RUB.Text = tbSUM.Text
                    Else
                        tbSUM_RUB.Text = ""
                    End If
                Else
                    cmbKVALW.SelectedIndex = -1
                    tbSUM.Text = ""
                    tbSUM_RUB.Text = ""
                End If
            End If
        End If
    End Sub
#End Region
#Region " Kод редактора "

    ''' <summary>
    ''' The 6001 attribute list is filled when tbDOP_V contains "6001", whatever the operation code.
    ''' Otherwise it is filled only when the cmbVO text starts with "6". The list is never disabled
    ''' here.
    ''' </summary>
    Private Sub cmbVO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVO.SelectedIndexChanged
        If tbDOP_V.Text.IndexOf("6001") >= 0 Then
            chklbPRIZ6001.Items.Clear()
            Read_VIDOP_321P(chklbPRIZ6001, 1)
            chklbPRIZ6001.Enabled = True
            Exit Sub
        End If
        ' The list is cleared before the code check, so an operation code like "10100" leaves it
        ' empty, while "61100" reloads it.
        chklbPRIZ6001.Items.Clear()
        If cmbVO.Text.Trim.Length > 0 Then
            If cmbVO.Text.Trim.Substring(0, 1) = "6" Then
                Read_VIDOP_321P(chklbPRIZ6001, 1)
                chklbPRIZ6001.Enabled = True
            End If
        End If
    End Sub


#Region "Тултип на кнопку"
    ''' <summary>
    ''' Items.IndexOf needs an exact match of the trimmed text. Partly typed text therefore gets an
    ''' empty tooltip instead of the item text.
    ''' </summary>
    Private Sub cmbVP_0_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVP_0.MouseEnter
        Dim strRowToolTip As String
        strRowToolTip = cmbVP_0.Text.Trim
        If cmbVP_0.Items.IndexOf(strRowToolTip) >= 0 Then
            ToolTipVIDOP.SetToolTip(cmbVP_0, CStr(cmbVP_0.Items(cmbVP_0.Items.IndexOf(strRowToolTip))))
        Else : ToolTipVIDOP.SetToolTip(cmbVP_0, "")
        End If
    End Sub

    Private Sub cmbVP_0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbVP_0.MouseMove
    End Sub


#End Region


    Private Sub cmbACC_B0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbACC_B0.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Enter acts like Tab: it moves to the next tab-stop control and wraps around at the end.
    ''' </summary>
    Private Sub cmbACC_B0_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbACC_B0.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty account is allowed. Any other text must equal an item (FindStringExact ignores
    ''' case), or the error is shown and focus returns to the combo.
    ''' </summary>
    Private Sub cmbACC_B0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbACC_B0.Validated
        If Not cmbACC_B0.Text.Trim.Length > 0 Then Exit Sub
        cmbACC_B0.SelectedIndex = cmbACC_B0.FindStringExact(cmbACC_B0.Text.Trim)
        If cmbACC_B0.SelectedIndex < 0 Then
            MsgError("Счет не найден.", "Сообщение")
            cmbACC_B0.Focus()
        End If
    End Sub
    Private Sub cmbDIRECTION_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub BtnClrDOP_V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClrDOP_V.Click
        tbDOP_V.Text = ""
    End Sub

    ''' <summary>
    ''' DOP_V.Text is the exchange slot with the dialog: it is seeded from tbDOP_V before ShowDialog
    ''' and read back afterwards. Forms shown with ShowDialog are not disposed on close, hence the
    ''' explicit Dispose.
    ''' </summary>
    Private Sub btnAddDOG_ID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDOP_V.Click
        Dim FrmAddDOP_V As New Frm321PAddDOP_V
        DOP_V.Text = tbDOP_V.Text
        FrmAddDOP_V.ShowDialog()
        tbDOP_V.Text = DOP_V.Text
        FrmAddDOP_V.Dispose()
    End Sub

    ''' <summary>
    ''' This mirrors cmbVO_SelectedIndexChanged. Removing "6001" clears the list only when the
    ''' operation code does not start with "6"; with an empty code the list is left as it is.
    ''' </summary>
    Private Sub tbDOP_V_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOP_V.TextChanged
        If tbDOP_V.Text.IndexOf("6001") >= 0 Then
            chklbPRIZ6001.Items.Clear()
            Read_VIDOP_321P(chklbPRIZ6001, 1)
            chklbPRIZ6001.Enabled = True
            Exit Sub
        End If
        If cmbVO.Text.Trim.Length > 0 Then
            If cmbVO.Text.Trim.Substring(0, 1) <> "6" Then
                chklbPRIZ6001.Items.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The blank first item lets the user pick no partner and shifts every partner to combo index
    ''' row+1. The resident id is taken from DS_Residents at cmbResident.SelectedIndex, so that
    ''' combo must list residents in table order with no blank item. A missing selection makes
    ''' Rows(-1) throw, which ends in the error message.
    ''' </summary>
    Private Sub FillCmbIn_Partner()
        Dim sqlComm As String
        Dim i As Integer, strCurrResident As String
        cmbListInPartner.Items.Clear()
        cmbListInPartner.Items.Add("")
        Try
            ' получаем код нового резидента
            strCurrResident = DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex)("RESIDENT_ID").ToString
            ' BANK_ID is concatenated into the command text, while RESIDENT_ID is passed as a SQL
            ' parameter.
            sqlComm = "EXECUTE IN_PART_SELECT_308P " _
                    & "@BANK_ID = " + gBANK_ID.ToString + ", " _
                    & "@RESIDENT_ID = @RESIDENT_ID"

            Dim dtAdapt As New SqlDataAdapter(sqlComm, gConString)
            dtAdapt.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", strCurrResident)

            ' Clearing DS_InPart first keeps Tables(0) holding only this resident's partners.
            ' ChangeIn_Part and FillFieldsIn_Partner index into it.
            DS_InPart.Clear()
            dtAdapt.SelectCommand.CommandTimeout = gCommandTimeout
            dtAdapt.Fill(DS_InPart, "IN_PARTNER")

            ' An empty result leaves only the blank item in the combo.
            If Not DS_InPart.Tables(0).Rows.Count > 0 Then Exit Sub
            For i = 0 To DS_InPart.Tables(0).Rows.Count - 1
                cmbListInPartner.Items.Add(DS_InPart.Tables(0).Rows(i)("NAMEP").ToString.Trim)
            Next i

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы IN_PART." + vbCrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            ' Finally also runs after the Exit Sub above, so the connection is closed on every
            ' path.
            gConString.Close()
        End Try
    End Sub

    Private Sub btnFindInPartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindInPartner.Click
        ELSANOR.REFRESH.FindInCmb(cmbListInPartner, True, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' The find button is enabled only when there is more than the blank item. The bank list and
    ''' bank fields are always reset, so a blank partner leaves no bank from the previous partner.
    ''' </summary>
    Private Sub cmbListInPartner_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbListInPartner.SelectedIndexChanged
        If cmbListInPartner.Items.Count <= 1 Then
            btnFindInPartner.Enabled = False
        Else
            btnFindInPartner.Enabled = True
        End If

        FillFieldsIn_Partner()

        cmbIN_PART_BANKS.Items.Clear()
        DS_InPartBank.Clear()
        tbBIK.Text = ""
        tbSWIFT.Text = ""
        tbBankKodCountry.Text = ""
        BankCountry.Text = ""

        ' Banks are loaded only for a non-blank partner. Because the bank combo was just cleared
        ' and nothing is selected, FillFieldsIn_Part_Bank then takes its clearing branch.
        If cmbListInPartner.Text.Trim.Length > 0 Then
            FillCmbInPartBank()
            FillFieldsIn_Part_Bank()
        End If
    End Sub

    ''' <summary>
    ''' Combo index n reads DS_InPart row n-1; for example, index 3 reads row 2. Index 0 (the blank
    ''' item) and -1 clear every partner field.
    ''' </summary>
    Private Sub FillFieldsIn_Partner()
        If cmbListInPartner.SelectedIndex > 0 Then
            ' Реквизиты контрагента
            tbKODS_IN_PART.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("KODS").ToString.Trim
            tbNameSTR_IN_PART.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("NAMES").ToString.Trim
            TxtRegion.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("REGION").ToString.Trim
            TxtPunkt.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("PUNKT").ToString.Trim
            TxtStreet.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("STREET").ToString.Trim
            TxtHouse.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("HOUSE").ToString.Trim
            TxtKorpus.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("KORPUS").ToString.Trim
            TxtOffice.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("OFFICE").ToString.Trim
            TxtOGRNIP.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("OGRNIP").ToString.Trim
            tbKIO_InPart.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("KIO").ToString.Trim
            tbINN_InPart.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("INN").ToString.Trim
            tbOKATO_InPart.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("OKATO").ToString.Trim
            TxtOKPO.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("OKPO").ToString.Trim
            ' A null registration date shows as empty. Any other value is formatted as dd.MM.yyyy.
            If IsDBNull(DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("DGR")) Then
                TxtDGR.Text = ""
            Else : TxtDGR.Text = Format(DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("DGR"), "dd.MM.yyyy")
            End If

            tbTYPE_InPart.Text = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("NAME_TYPE").ToString.Trim

        Else
            tbKODS_IN_PART.Text = ""
            tbNameSTR_IN_PART.Text = ""
            TxtRegion.Text = ""
            TxtPunkt.Text = ""
            TxtStreet.Text = ""
            TxtHouse.Text = ""
            TxtKorpus.Text = ""
            TxtOffice.Text = ""
            TxtOGRNIP.Text = ""
            tbKIO_InPart.Text = ""
            tbINN_InPart.Text = ""
            tbOKATO_InPart.Text = ""
            TxtOKPO.Text = ""
            TxtDGR.Text = ""
            tbTYPE_InPart.Text = ""

        End If
    End Sub
    ''' <summary>
    ''' Requires both a resident and a partner selection. The partner row is again combo index minus
    ''' one for the blank item, and an invalid index ends in the caught error.
    ''' </summary>
    Private Sub FillCmbInPartBank()
        Dim sqlComm As String
        Dim i As Integer, strCurrResident As String, strCurrIN_PART_ID As String
        cmbIN_PART_BANKS.Items.Clear()
        cmbIN_PART_BANKS.Items.Add("")
        Try
            ' получаем код нового резидента
            strCurrResident = DS_Residents.Tables(0).Rows(cmbResident.SelectedIndex)("RESIDENT_ID").ToString
            strCurrIN_PART_ID = DS_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("PARTNER_ID").ToString

            ' BANK_ID goes through CInt before being concatenated. The resident and partner ids
            ' are bound as parameters.
            sqlComm = "EXECUTE IN_PART_BANKS_SELECT  @BANK_ID     = " & CInt(gBANK_ID).ToString & ", " _
                                                 & "@RESIDENT_ID = @RESIDENT_ID, " _
                                                 & "@PARTNER_ID  = @PARTNER_ID"


            Dim dtAdapt As New SqlDataAdapter(sqlComm, gConString)
            dtAdapt.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", strCurrResident)
            dtAdapt.SelectCommand.Parameters.AddWithValue("@PARTNER_ID", strCurrIN_PART_ID)

            DS_InPartBank.Clear()
            dtAdapt.SelectCommand.CommandTimeout = gCommandTimeout
            dtAdapt.Fill(DS_InPartBank, "IN_PART_BANK")

            ' With no banks, only the blank item remains and the bank fields stay empty.
            If Not DS_InPartBank.Tables(0).Rows.Count > 0 Then Exit Sub
            For i = 0 To DS_InPartBank.Tables(0).Rows.Count - 1
                cmbIN_PART_BANKS.Items.Add(DS_InPartBank.Tables(0).Rows(i)("NAMEB").ToString.Trim)
            Next i

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы IN_PART_BANKS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
    Private Sub cmbIN_PART_BANKS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIN_PART_BANKS.SelectedIndexChanged

        ' As with partners, searching is pointless when only the blank item exists.
        If cmbIN_PART_BANKS.Items.Count <= 1 Then
            btnFindInPartBank.Enabled = False
        Else
            btnFindInPartBank.Enabled = True
        End If

        FillFieldsIn_Part_Bank()

    End Sub
    ''' <summary>
    ''' Linear search for the row whose PARTNER_ID equals the id; the match at row i selects combo
    ''' index i+1. For example, a match in row 0 selects index 1. With no match, the combo text is
    ''' blanked instead.
    ''' </summary>
    Private Sub ChangeIn_Part(ByRef intNewPARTNER_ID As Integer)
        Dim i As Integer
        Dim boolFind As Boolean

        boolFind = False
        For i = 0 To DS_InPart.Tables(0).Rows.Count - 1
            If DS_InPart.Tables(0).Rows(i).Item("PARTNER_ID") = intNewPARTNER_ID Then
                boolFind = True
                Exit For
            End If
        Next i

        If boolFind Then
            cmbListInPartner.SelectedIndex = i + 1
        Else
            cmbListInPartner.Text = ""
        End If
    End Sub

    Private Sub ChangeIn_Part_Bank(ByRef intNewIN_PART_BANK_ID As Integer)
        Dim i As Integer
        Dim boolFind As Boolean

        boolFind = False
        ' The Tables.Count check is needed because DS_InPartBank has no table until its first
        ' Fill, which happens only after a partner has been chosen.
        If DS_InPartBank.Tables.Count > 0 Then
            For i = 0 To DS_InPartBank.Tables(0).Rows.Count - 1
                If DS_InPartBank.Tables(0).Rows(i).Item("IN_PART_BANK_ID") = intNewIN_PART_BANK_ID Then
                    boolFind = True
                    Exit For
                End If
            Next i
        End If
        If boolFind Then
            ' Same offset as partners: bank row i is combo index i+1.
            cmbIN_PART_BANKS.SelectedIndex = i + 1
        Else
            cmbIN_PART_BANKS.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Index n reads DS_InPartBank row n-1. The bank's KODS value fills the country-code box and is
    ''' also handed to OKSMT_GetName together with BankCountry.Text.
    ''' </summary>
    Private Sub FillFieldsIn_Part_Bank()
        If cmbIN_PART_BANKS.SelectedIndex > 0 Then
            ' Реквизиты банка
            tbBIK.Text = DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1)("BIK").ToString.Trim
            tbSWIFT.Text = DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1)("SWIFT").ToString.Trim
            tbBankKodCountry.Text = DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1)("KODS").ToString.Trim
            OKSMT_GetName(DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1)("KODS").ToString.Trim, BankCountry.Text, False)

        Else
            tbBIK.Text = ""
            tbSWIFT.Text = ""
            tbBankKodCountry.Text = ""
            BankCountry.Text = ""
        End If
    End Sub

    Private Sub btnFindInPartBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindInPartBank.Click
        ELSANOR.REFRESH.FindInCmb(cmbIN_PART_BANKS, True, False, "", Nothing)
    End Sub

    Private Sub tbDESCR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDESCR.TextChanged

    End Sub

    ''' <summary>
    ''' Enter on the bank combo ends the counterparty entry. It returns to the main operation tab
    ''' and focuses the resident.
    ''' </summary>
    Private Sub cmbIN_PART_BANKS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbIN_PART_BANKS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tab321P.SelectedTab = tabOPER_OSN
            cmbResident.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the partner combo goes straight to its bank combo.
    ''' </summary>
    Private Sub cmbListInPartner_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbListInPartner.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbIN_PART_BANKS.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter on the add button switches to the additional-operation tab and focuses the payment
    ''' date.
    ''' </summary>
    Private Sub btnAddDOG_ID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnAddDOP_V.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tab321P.SelectedTab = TabOPER_DOP
            tbDATE_PAY_DAY.Focus()
        End If
    End Sub

    Private Sub tbNUMB_P_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUMB_P.TextChanged
        FiltrInputNumber(tbNUMB_P)
    End Sub

    Private Sub tbNUMB_P_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUMB_P.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns the NUMB_P value from the first row of the procedure's result for this bank. NUMB_P
    ''' and RC are sent as literal 0. Any failure, including an empty result, yields -1 after the
    ''' error message, so callers must treat -1 as no number.
    ''' </summary>
    Private Function NextFreeNPP() As Integer
        Dim DS_Rez As DataSet = New DataSet
        NextFreeNPP = -1
        Try
            Dim sqlString As String
            sqlString = "EXECUTE ZAPROS_KFM_ALL_CALC_NAMB_P @BANK_ID" & vbTab & "   = " & gBANK_ID.ToString & _
                        ",  @NUMB_P      = " & "0" & _
                        ", @RC          = " & "0"

            Dim sqlComm = New SqlDataAdapter(sqlString, gConString)
            sqlComm.SelectCommand.CommandTimeout = gCommandTimeout
            sqlComm.Fill(DS_Rez)
            ' A DBNull NUMB_P makes Convert.ToInt32 throw InvalidCastException, which the Catch
            ' turns into -1.
            NextFreeNPP = Convert.ToInt32(DS_Rez.Tables(0).Rows(0)("NUMB_P"))

        Catch ex As Exception
            NextFreeNPP = -1
            MsgError("Ошибка чтения информации из таблицы ZAPROS_KFM_ALL." + vbCrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Enter on the checkbox moves focus forward like Tab instead of toggling it.
    ''' </summary>
    Private Sub chkPR_CON_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_CON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbNUM_PAY_D_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles tbNUM_PAY_D.Invalidated

    End Sub

    Private Sub cmbVO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVO.TextChanged

    End Sub

    Private Sub cmbVP_0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVP_0.SelectedIndexChanged

    End Sub

#End Region

End Class
