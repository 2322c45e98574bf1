' Loads the list of records for the current bank, resident and contract into a read-only DataGrid
' through the DOGOVOR_SELECT_LIST_PS stored procedure, and builds a table style that shows only
' the columns it recognises. The rest of the code drives keyboard navigation and input handling.
' Most fields move focus along the tab order on Enter, while a few jump to a specific tab and
' control, and the KeyPress handlers swallow the carriage return. Date and sum boxes filter their
' text on every change and reformat it when focus leaves. Several combo boxes are tied to DataSets
' by item index (DS_VID_KONTR, DS_InPartBank, DS_VID_USLUG), so each combo's item order must match
' its table's row order; the partner-bank combo has one leading item that has no row.
Imports System.Data.SqlClient
Imports System
Imports System.ComponentModel
Imports BCCAS
Partial Public Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call creates a fresh DataSet, table style and adapter and rebinds gridPS_DOG_ID, so
    ''' calling it again refreshes the grid. Any exception is reported through MsgError, and the
    ''' Finally block closes gConString on both the success and the error path.
    ''' </summary>
    Private Sub READ_PS_DOG_ID()

        Dim I As Integer '= 0

        Dim DS_local As DataSet = New DataSet
        Dim DAdapter As SqlDataAdapter
        Dim TableStyleDS As DataGridTableStyle = New DataGridTableStyle()
        Try

            ' The three IDs are appended as text to the EXECUTE statement. For example, BANK_ID 1,
            ' RESIDENT_ID 25 and DOG_ID 7 give EXECUTE DOGOVOR_SELECT_LIST_PS @BANK_ID = 1,
            ' @RESIDENT_ID = 25, @DOG_ID = 7 (with the extra padding spaces). The result lands in
            ' a table named PS_DOG_ID, which the DataMember and the style mapping below rely on.
            DAdapter = New SqlDataAdapter("EXECUTE DOGOVOR_SELECT_LIST_PS " & _
                                          " @BANK_ID     = " & gBANK_ID.ToString() & _
                                          ", @RESIDENT_ID = " & _resident_id.ToString() & _
                                          ", @DOG_ID      = " & _dog_id.ToString(), gConString)
            ' The command uses the application-wide gCommandTimeout instead of the adapter
            ' default, so long-running lists follow the same limit as other queries.
            DAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            DAdapter.Fill(DS_local, "PS_DOG_ID")

            ' Old styles are removed before rebinding. The new style is attached only after its
            ' columns are built, at the end of the method.
            gridPS_DOG_ID.TableStyles.Clear()
            gridPS_DOG_ID.DataSource = DS_local
            gridPS_DOG_ID.DataMember = "PS_DOG_ID"

            TableStyleDS.GridColumnStyles.Clear()
            TableStyleDS.AllowSorting = True
            TableStyleDS.ReadOnly = True
            ' Every column gets a HeaderText below, but this style hides column headers, so that
            ' text does not appear in the grid.
            TableStyleDS.ColumnHeadersVisible = False
            ' The MappingName has to equal the DataMember set above, otherwise the grid would not
            ' apply this style to the bound table.
            TableStyleDS.MappingName = "PS_DOG_ID"
            TableStyleDS.RowHeadersVisible = True
            TableStyleDS.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            TableStyleDS.AlternatingBackColor = Color.LightGray
            TableStyleDS.BackColor = Color.WhiteSmoke
            TableStyleDS.PreferredRowHeight = 19

            ' This is the number of columns the procedure returned, not the number displayed.
            ' Returned columns without a matching Case get no column style and stay hidden.
            gridPS_DOG_ID_Count = DS_local.Tables(0).Columns.Count

            ' Visible columns appear in the order the result set returns them, not in the order of
            ' the Case branches, because styles are added while walking the table's columns.
            For I = 0 To DS_local.Tables(0).Columns.Count - 1

                Dim TextBoxCol As DataGridTextBoxColumn = New DataGridTextBoxColumn

                TextBoxCol.ReadOnly = True
                ' An empty NullText shows DBNull cells as blank instead of the grid's default null
                ' text.
                TextBoxCol.NullText = ""
                TextBoxCol.Alignment = HorizontalAlignment.Left

                ' The column name is trimmed before matching, so a name with trailing spaces still
                ' hits its Case.
                Select Case Trim(DS_local.Tables(0).Columns(I).ColumnName)
                    Case "N_PS" : TextBoxCol.HeaderText = "Номер УК" : TextBoxCol.MappingName = "N_PS" : TextBoxCol.Width = 150 : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    ' Date columns use the dd.MM.yyyy format: two-digit day and month and a
                    ' four-digit year, separated by dots. Each is centred and 100 pixels wide,
                    ' except D_CLOSE, which is 120 pixels.
                    Case "D_PS" : TextBoxCol.HeaderText = "Дата УК" : TextBoxCol.MappingName = "D_PS" : TextBoxCol.Width = 100 : TextBoxCol.Alignment = HorizontalAlignment.Center : TextBoxCol.Format = "dd.MM.yyyy" : TableStyleDS.GridColumnStyles.Add(TextBoxCol)

                    Case "N_KONTR_DOG" : TextBoxCol.HeaderText = "Номер контракта" : TextBoxCol.MappingName = "N_KONTR_DOG" : TextBoxCol.Width = 150 : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    Case "D_KONTR_DOG" : TextBoxCol.HeaderText = "Дата подписания контракта" : TextBoxCol.MappingName = "D_KONTR_DOG" : TextBoxCol.Width = 100 : TextBoxCol.Alignment = HorizontalAlignment.Center : TextBoxCol.Format = "dd.MM.yyyy" : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    Case "KVALK_DOG" : TextBoxCol.HeaderText = "Код валюты контракта" : TextBoxCol.MappingName = "KVALK_DOG" : TextBoxCol.Width = 150 : TextBoxCol.Alignment = HorizontalAlignment.Center : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    ' N2 shows two decimals with the current culture's group separator. For
                    ' example, 1234.5 appears as 1,234.50 under an English culture. Amounts are
                    ' right-aligned so their digits line up.
                    Case "SUMK_DOG" : TextBoxCol.HeaderText = "Сумма контракта" : TextBoxCol.MappingName = "SUMK_DOG" : TextBoxCol.Width = 150 : TextBoxCol.Alignment = HorizontalAlignment.Right : TextBoxCol.Format = "N2" : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    Case "D_END_DOG" : TextBoxCol.HeaderText = "Дата завершения исполнения обязательств по контракту" : TextBoxCol.MappingName = "D_END_DOG" : TextBoxCol.Width = 100 : _
                                             TextBoxCol.Alignment = HorizontalAlignment.Center : TextBoxCol.Format = "dd.MM.yyyy" : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    Case "R3_G7_DOG" : TextBoxCol.HeaderText = "Зачисление на счета за рубежом" : TextBoxCol.MappingName = "R3_G7_DOG" : TextBoxCol.Width = 150 : _
                                             TextBoxCol.Alignment = HorizontalAlignment.Right : TextBoxCol.Format = "N2" : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    Case "VID_USLUG_DOG" : TextBoxCol.HeaderText = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера" : TextBoxCol.MappingName = "VID_USLUG_DOG" : TextBoxCol.Width = 150 : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    Case "D_CLOSE" : TextBoxCol.HeaderText = "Дата снятия с учёта" : TextBoxCol.MappingName = "D_CLOSE" : TextBoxCol.Width = 120 : _
                                             TextBoxCol.Alignment = HorizontalAlignment.Center : TextBoxCol.Format = "dd.MM.yyyy" : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    Case "O_CLOSE" : TextBoxCol.HeaderText = "Основание снятия с учёта" : TextBoxCol.MappingName = "O_CLOSE" : TextBoxCol.Width = 180 : TableStyleDS.GridColumnStyles.Add(TextBoxCol)

                    Case "NAMEP" : TextBoxCol.HeaderText = "Наименование иностранного контрагента" : TextBoxCol.MappingName = "NAMEP" : TextBoxCol.Width = 160 : TableStyleDS.GridColumnStyles.Add(TextBoxCol)
                    Case "KODS" : TextBoxCol.HeaderText = "Код страны" : TextBoxCol.MappingName = "KODS" : TextBoxCol.Width = 100 : TextBoxCol.Alignment = HorizontalAlignment.Center : TableStyleDS.GridColumnStyles.Add(TextBoxCol)

                End Select

            Next

            ' Clearing again ensures only one style maps to PS_DOG_ID when the new one is added.
            ' The collection does not accept two styles with the same mapping name.
            gridPS_DOG_ID.TableStyles.Clear()
            gridPS_DOG_ID.TableStyles.Add(TableStyleDS)
            ' The current row is highlighted only when the rebound table actually has rows, so an
            ' empty result leaves nothing selected.
            If gridPS_DOG_ID.CurrentRowIndex >= 0 AndAlso DS_local.Tables(0).Rows.Count > 0 Then
                gridPS_DOG_ID.Select(gridPS_DOG_ID.CurrentRowIndex)
            End If

        Catch exc As Exception
            ' Exit Sub leaves after the message, but the Finally block below still runs.
            MsgError("Ошибка при выполнении процедуры DOGOVOR_SELECT_LIST_PS." & vbCrLf & exc.Message.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Walks the combo's indices and compares PerForFind with the trimmed KOD of the DS_VID_KONTR
    ''' row at the same index. This only works if the combo's items and the table's rows are in the
    ''' same order, and the table has at least as many rows as the combo has items. Only the row
    ''' value is trimmed, so PerForFind must be passed in trimmed. For example, "2" matches a row
    ''' whose KOD is "2 " at index 3, which sets SelectedIndex to 3. When nothing matches, the
    ''' current selection is left unchanged.
    ''' </summary>
    Private Sub FindVID_KONTRInCmbKodContract(ByVal PerForFind As String)
        Dim I As Integer

        For I = 0 To cmbKodContract.Items.Count - 1

            If PerForFind = DS_VID_KONTR.Tables(0).Rows(I).Item("KOD").ToString().Trim() Then

                cmbKodContract.SelectedIndex = I
                Exit Sub

            End If

        Next

    End Sub

    ''' <summary>
    ''' Opens FrmEDIT_IN_PART_BANKS modally in insert mode for the selected foreign partner. A
    ''' NewInPartBankID greater than zero after the dialog closes is taken to mean a bank was added;
    ''' in that case the bank list is rebuilt and the new bank is selected.
    ''' </summary>
    Private Sub btnAddIN_PART_BANK_Click(sender As Object, e As EventArgs) Handles btnAddIN_PART_BANK.Click
        If cmbListInPartner.Text.Trim().Length > 0 AndAlso cmbListInPartner.SelectedIndex >= 0 Then
            ' The partner ID is read from the DS_InPartner row at the combo's selected index. The
            ' check above requires both text and a selected list item.
            Dim FrmInPartBank As FrmEDIT_IN_PART_BANKS = New FrmEDIT_IN_PART_BANKS(Action.Insert, _resident_id, CInt(DS_InPartner.Tables(0).Rows(cmbListInPartner.SelectedIndex).Item("PARTNER_ID")), 0)
            FrmInPartBank.ShowDialog()
            If FrmInPartBank.NewInPartBankID > 0 Then
                ' The combo is emptied first, so the refill starts from an empty list and is not
                ' appended to the old items.
                cmbIN_PART_BANKS.Items.Clear()
                FillCmbInPartBank()
                ' Refreshes the bank country fields for whatever selection the refill left behind,
                ' before the loop below picks the new bank.
                FillFieldsIn_Part_Bank()
                For I As Integer = 0 To DS_InPartBank.Tables(0).Rows.Count - 1
                    If DS_InPartBank.Tables(0).Rows(I).Item("IN_PART_BANK_ID") = FrmInPartBank.NewInPartBankID Then
                        ' The combo index is the row index plus one, because combo item 0 has no
                        ' DS_InPartBank row; FillFieldsIn_Part_Bank undoes this with SelectedIndex
                        ' - 1. For example, a new bank in row 2 is selected as item 3. Setting the
                        ' index raises SelectedIndexChanged, which fills the country fields.
                        cmbIN_PART_BANKS.SelectedIndex = I + 1
                        Exit Sub
                    End If
                Next
                ' If the new ID is not among the reloaded rows, the selection stays as the refill
                ' left it.
                Exit Sub
            End If
        Else
            ' Reached when the partner text is empty or no list item is selected. Typed text that
            ' matches no item still counts as no partner.
            BCCAS.Message.Information("Не указан Иностранный контрагент.", Me.Text)
            cmbListInPartner.Focus()
        End If
    End Sub

    Private Sub KONTR_SROK_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKONTR_SROK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' The arguments are forward, tab stops only, nested controls included and wrap. Enter
            ' therefore behaves like Tab and wraps from the last control to the first. Setting
            ' e.Handled first keeps the key from being processed further by the control.
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub KONTR_SROK_LostFocus(sender As Object, e As EventArgs) Handles cmbKONTR_SROK.LostFocus
        ' Codes shorter than four characters are padded with leading zeros when focus leaves. For
        ' example, "7" becomes "0007" and "123" becomes "0123". Empty text and texts of four or
        ' more characters are left as typed.
        If cmbKONTR_SROK.Text.Trim().Length > 0 And cmbKONTR_SROK.Text.Trim().Length < 4 Then
            Dim StrSrok As String = cmbKONTR_SROK.Text.PadLeft(4, "0"c)
            cmbKONTR_SROK.Text = StrSrok
        End If
    End Sub

#Region "Input DATE"
    Private Sub tbDATE_KONTR_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_KONTR_SROK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_KONTR_SROK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_KONTR_SROK.TextChanged
        ' Every edit runs through FiltrInputDate, so the box is filtered while typing, not only on
        ' exit.
        FiltrInputDate(tbDATE_KONTR_SROK)
    End Sub
    Private Sub tbDATE_KONTR_SROK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_KONTR_SROK.LostFocus
        ' When FormatInputDateForTab returns False, focus is pulled back to the box, so the user
        ' cannot move on without a value it accepts.
        If Not FormatInputDateForTab(tbDATE_KONTR_SROK) Then
            tbDATE_KONTR_SROK.Focus()
        End If
    End Sub
    Private Sub tbDATE_KONTR_SROK_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_KONTR_SROK.Validated
        ' The date is formatted before CalcDATE_KONTR_SROK runs, so anything the calculation reads
        ' from this box is already in the formatted form.
        FormatInputDate(tbDATE_KONTR_SROK, True)
        CalcDATE_KONTR_SROK()
    End Sub
#End Region

    Private Sub cmbIN_PART_BANKS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbIN_PART_BANKS.SelectedIndexChanged
        ' The Find button is enabled only when the combo holds more than its single leading item,
        ' that is, at least one bank row.
        If cmbIN_PART_BANKS.Items.Count <= 1 Then
            btnFindInPartBank.Enabled = False
        Else
            btnFindInPartBank.Enabled = True
        End If
        FillFieldsIn_Part_Bank()
    End Sub
    Private Sub FillFieldsIn_Part_Bank()


        ' Indexes above 0 map to DS_InPartBank row SelectedIndex - 1; for example, item 2 reads
        ' row 1. That row's KODS fills tbBankKodCountry and is passed to OKSMT_GetName together
        ' with BankCountry.Text. Index 0 (the leading item) and -1 (no selection) clear both
        ' fields instead.
        If cmbIN_PART_BANKS.SelectedIndex > 0 Then
            tbBankKodCountry.Text = DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1).Item("KODS").ToString().Trim()
            OKSMT_GetName(DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1).Item("KODS").ToString().Trim(), BankCountry.Text, False)
        Else
            tbBankKodCountry.Text = ""
            BankCountry.Text = ""
        End If
    End Sub
    Private Sub cmbIN_PART_BANKS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbIN_PART_BANKS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub chkCHECK_321P_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCHECK_321P.CheckedChanged

    End Sub
    ''' <summary>
    ''' Enter here does not follow the tab order. It opens the partner requisites tab and goes
    ''' straight to the bank combo.
    ''' </summary>
    Private Sub chkCHECK_321P_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkCHECK_321P.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TabPS_Contract.SelectedTab = TabIn_PartnerRekvizit
            cmbIN_PART_BANKS.Focus()
        End If
    End Sub

    Private Sub cmbExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub cmbKodContract_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbListInPartner_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbListInPartner.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbN_DOPSOGL_GotFocus(sender As Object, e As EventArgs) Handles tbN_DOPSOGL.GotFocus
        ' Removes any selection the focus change made, so typing does not overwrite the whole
        ' existing value.
        tbN_DOPSOGL.SelectionLength = 0
    End Sub
    Private Sub tbN_KONTR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DOPSOGL_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKVALK_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKVALK.KeyDown
        ' Enter and Tab both trigger the currency lookup. A return of 0 from VALW_GetName is
        ' treated as found and puts the name into tbNameValw; any other return clears it. Focus
        ' then moves directly to tbSUMK, not along the tab order.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            Dim KVALK_KONTRACT As String = ""
            If VALW_GetName(cmbKVALK.Text.Trim(), KVALK_KONTRACT) = 0 Then
                tbNameValw.Text = KVALK_KONTRACT
            Else
                tbNameValw.Text = ""
            End If
            tbSUMK.Focus()
        End If

    End Sub

    Private Sub tbSUMK_GotFocus(sender As Object, e As EventArgs) Handles tbSUMK.GotFocus
        tbSUMK.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_END_GotFocus(sender As Object, e As EventArgs) Handles tbD_END.GotFocus
        tbD_END.SelectionLength = 0
    End Sub

    Private Sub tbD_END_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbR3_G7_GotFocus(sender As Object, e As EventArgs) Handles tbR3_G7.GotFocus
        tbR3_G7.SelectionLength = 0
    End Sub

    Private Sub tbR3_G7_KeyDown(sender As Object, e As KeyEventArgs) Handles tbR3_G7.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPRIM_FIO_OTV_GotFocus(sender As Object, e As EventArgs) Handles tbPRIM_FIO_OTV.GotFocus
        tbPRIM_FIO_OTV.SelectionLength = 0
    End Sub

    Private Sub tbPRIM_FIO_OTV_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM_FIO_OTV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbF1_R3_G8_KeyDown(sender As Object, e As KeyEventArgs) Handles tbF1_R3_G8.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub chkF1_R3_G9_KeyDown(sender As Object, e As KeyEventArgs) Handles chkF1_R3_G9.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub chkF1_R3_G10_KeyDown(sender As Object, e As KeyEventArgs) Handles chkF1_R3_G10.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKVALK_Validated(sender As Object, e As EventArgs) Handles cmbKVALK.Validated
        Dim KVALK_KONTRACT As String = ""

        ' Runs the same lookup as the KeyDown path, so the currency name is also refreshed when
        ' focus leaves the combo by mouse or any other way. It also sends focus to tbSUMK.
        If VALW_GetName(cmbKVALK.Text.Trim(), KVALK_KONTRACT) = 0 Then
            tbNameValw.Text = KVALK_KONTRACT
        Else
            tbNameValw.Text = ""
        End If
        tbSUMK.Focus()
    End Sub

    Private Sub FrmDOGOVOR_Contract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        'Процедура запрещает отправку в Грид при нажатии Enter 
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
    '-------------------tbD_END Input DATE ---------------Это надо в конце
#Region "Input DATE"

    Private Sub tbD_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(tbD_END)
    End Sub
    Private Sub tbD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        ' The end date is formatted with FormatInputDateDateTime, a different routine from the
        ' FormatInputDate used for tbD_KONTR and tbDATE_KONTR_SROK.
        FormatInputDateDateTime(tbD_END)
    End Sub
    Private Sub cmbKodContract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKodContract.KeyPress
        'Процедура запрещает отправку в Грид при нажатии Enter 
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
    Private Sub cmbListInPartner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbListInPartner.KeyPress
        'Процедура запрещает отправку в Грид при нажатии Enter 
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKVALK.KeyPress
        'Процедура запрещает отправку в Грид при нажатии Enter 
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbSUMK_TextChanged(sender As Object, e As EventArgs) Handles tbSUMK.TextChanged
        ' The sum is filtered on each change and formatted through FormatInputSum on exit. tbSUMK
        ' and tbR3_G7 both pass the same 22, so both sum fields are formatted alike.
        FiltrInputSum(tbSUMK)
    End Sub

    Private Sub tbSUMK_LostFocus(sender As Object, e As EventArgs) Handles tbSUMK.LostFocus
        FormatInputSum(tbSUMK, 22)
    End Sub

    Private Sub tbR3_G7_TextChanged(sender As Object, e As EventArgs) Handles tbR3_G7.TextChanged
        FiltrInputSum(tbR3_G7)
    End Sub

    Private Sub tbR3_G7_LostFocus(sender As Object, e As EventArgs) Handles tbR3_G7.LostFocus
        FormatInputSum(tbR3_G7, 22)
    End Sub

    Private Sub tbPRIM_GotFocus(sender As Object, e As EventArgs) Handles tbPRIM.GotFocus
        tbPRIM.SelectionLength = 0
    End Sub
#End Region


    ''' <summary>
    ''' Enter on the contract date opens the contract requisites tab. It focuses the supplementary
    ''' agreement number when that box is enabled, otherwise the currency combo. The key is not
    ''' marked handled here.
    ''' </summary>
    Private Sub tbD_PS_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Contract.SelectedTab = TabContractRekvizit
            If tbN_DOPSOGL.Enabled Then tbN_DOPSOGL.Focus() Else cmbKVALK.Focus()
        End If
    End Sub

    Private Sub tbD_KONTR_GotFocus(sender As Object, e As EventArgs) Handles tbD_KONTR.GotFocus
        tbD_KONTR.SelectionLength = 0
    End Sub

    Private Sub tbD_KONTR_LostFocus(sender As Object, e As EventArgs) Handles tbD_KONTR.LostFocus
        ' Leaving the box formats the date with the True option, the same call tbDATE_KONTR_SROK
        ' makes in its Validated handler.
        FormatInputDate(tbD_KONTR, True)
    End Sub

    Private Sub tbD_KONTR_TextChanged(sender As Object, e As EventArgs) Handles tbD_KONTR.TextChanged
        FiltrInputDate(tbD_KONTR)
    End Sub

    Private Sub LbForFocus_GotFocus(sender As Object, e As EventArgs) Handles LbForFocus.GotFocus

    End Sub

    Private Sub cmbVID_USLUG_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVID_USLUG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub cmbVID_USLUG_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbVID_USLUG.KeyPress
        'Процедура запрещает отправку в Грид при нажатии Enter 
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbVID_USLUG_LostFocus(sender As Object, e As EventArgs) Handles cmbVID_USLUG.LostFocus
        ' A non-zero trimmed length counts as True. The combo then selects the exact matching
        ' item, or gets index -1 when no item matches the typed text exactly.
        If Len(cmbVID_USLUG.Text.Trim()) Then
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim())
        End If
    End Sub
    Private Sub cmbVID_USLUG_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.Validated
        ' Repeats the exact match on validation. If the code is not in the list (FindStringExact
        ' returns -1), an error is shown, the contract requisites tab is opened and focus goes
        ' back to the combo. Empty text skips the check.
        If cmbVID_USLUG.Text.Trim().Length Then
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim())
            If cmbVID_USLUG.SelectedIndex < 0 Then
                MsgError("Код вида работ, услуг, результатов интеллектуальной деятельности отсутствует в справочнике.", "Сообщение")
                TabPS_Contract.SelectedTab = TabContractRekvizit
                cmbVID_USLUG.Focus()
            End If
        End If
    End Sub


    Private Sub cmbVID_USLUG_MouseMove(sender As Object, e As MouseEventArgs) Handles cmbVID_USLUG.MouseMove

    End Sub

    Private Sub cmbVID_USLUG_TextChanged(sender As Object, e As EventArgs) Handles cmbVID_USLUG.TextChanged
        Dim key As String

        key = cmbVID_USLUG.Text.Trim()

        ' Items.IndexOf matches the typed text against the items. The tooltip reads NAME_USLUG
        ' from the DS_VID_USLUG row at the same index, which requires the combo items and table
        ' rows to share one order. Text that is not in the list clears the tooltip.
        If cmbVID_USLUG.Items.IndexOf(key) >= 0 Then
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.Items.IndexOf(key)).Item("NAME_USLUG").ToString)
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If

    End Sub

    Private Sub cmbListInPartner2_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TabPS_Contract.SelectedTab = TabDopInformation
            tbPRIM_FIO_OTV.Focus()
        End If
    End Sub


    Private Sub tbCountryKod_KeyDown(sender As Object, e As KeyEventArgs) Handles tbCountryKod.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbCountryKod2_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbCountryName_KeyDown(sender As Object, e As KeyEventArgs) Handles tbCountryName.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbCountryName2_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_BEGIN_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_BEGIN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbINN_KeyDown(sender As Object, e As KeyEventArgs) Handles tbINN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbINN2_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbN_KONTR_KeyDown1(sender As Object, e As KeyEventArgs) Handles tbN_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbN_PS_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_PS.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter only switches to the partner requisites tab. The key is not marked handled,
            ' and this handler does not move focus itself.
            TabPS_Contract.SelectedTab = TabIn_PartnerRekvizit
        End If
    End Sub

    Private Sub tbNameValw_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNameValw.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Routes Enter exactly like the contract date box: to the contract requisites tab,
            ' then to tbN_DOPSOGL if it is enabled, otherwise to cmbKVALK.
            TabPS_Contract.SelectedTab = TabContractRekvizit
            If tbN_DOPSOGL.Enabled Then tbN_DOPSOGL.Focus() Else cmbKVALK.Focus()
        End If
    End Sub
    Private Sub tbPRIM_PREDMET_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM_PREDMET.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbD_BEGIN_GotFocus(sender As Object, e As EventArgs) Handles tbD_BEGIN.GotFocus
        tbD_BEGIN.SelectionLength = 0
    End Sub
End Class
