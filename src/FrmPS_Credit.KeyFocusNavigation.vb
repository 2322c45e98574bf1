' Drives keyboard entry on the credit deal form: pressing Enter in a field moves focus to the next
' field in a fixed chain. Where the chain crosses to another tab page, the handler selects that
' page first. Many GotFocus handlers collapse the text selection so the caret lands in the field
' without highlighting. Some handlers also fill dependent fields. Choosing a contract code asks
' the database for a new deal number in add mode, and entering a currency code looks up its name
' and reloads a rate list. Choosing a signer copies that person's position from a loaded dataset,
' and moving through the permits or payment schedule grid copies the current row into the edit
' boxes. The shared state used is _userOperation, the shared connection gConString, gBaseDate and
' the signer datasets DS_UpolnomBID and DS_UpolnomRID.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports BCCAS.Security
Imports BCCAS.Security.SecurityService
Imports BCCAS
Imports System.Data.SqlTypes
Imports System.Security.Cryptography

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the first character of the chosen contract line as the contract type, for example a
    ''' line "2 ..." gives "2". In add mode it also generates the deal number from bank, type and
    ''' base date. In other modes only tbKodContract changes.
    ''' </summary>
    Private Sub cmbKodContract_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKodContract.SelectedIndexChanged
        Dim DS As New DataSet
        Dim kodkontr As String
        kodkontr = ""
        ' With blank text, kodkontr stays empty and tbKodContract keeps its previous value, but
        ' add mode still calls the procedure with an empty @TYPE.
        If Len(Trim(cmbKodContract.Text)) > 0 Then
            kodkontr = Mid(cmbKodContract.Text, 1, 1)
            tbKodContract.Text = kodkontr
        End If
        'При добавлении выбираем Номер Паспорта сделки
        If _userOperation = Action.Add Then
            Try
                Dim MySQL As String
                ' Bank id and base date are written into the command text, while the contract type
                ' goes in as the @TYPE parameter added below.
                MySQL = "EXECUTE MAKE_N_PS " _
                & " @BANK_ID   = " & Bank.ID.ToString & "" _
                & ", @TYPE      = @TYPE" _
                & ", @BASE_DATE = " & FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy"))

                ' gConString is the shared connection object that is closed in the Finally block.
                ' The adapter runs the procedure over it with the configured command timeout.
                Dim sdaN_PS As New SqlDataAdapter(MySQL, gConString)
                sdaN_PS.SelectCommand.Parameters.AddWithValue("@TYPE", kodkontr)
                sdaN_PS.SelectCommand.CommandTimeout = gCommandTimeout
                sdaN_PS.Fill(DS)

                ' The generated number is read from the first column of the first row. Tables(0)
                ' is expected to exist because the procedure returns a result set.
                If DS.Tables(0).Rows.Count > 0 Then
                    tbN_PS.Text = Trim(DS.Tables(0).Rows(0).Item(0))
                    ' Highlights characters five to eight of the number, so the user can overtype
                    ' that part directly. tbN_PS_GotFocus selects the same span.
                    tbN_PS.Select(4, 4)
                Else
                    ' An empty result leaves tbN_PS unchanged. Exit Sub still passes through
                    ' Finally, so the connection is closed.
                    MsgError("Ошибка при формировании № Паспорта сделки.", Me.Text)
                    Exit Sub
                End If
            Catch myerr As Exception
                ' Any failure is swallowed without a message, and the number falls back to
                ' two-digit year plus two-digit month of gBaseDate. For example, year 2031 and
                ' month 7 give "31" + "07" = "3107".
                tbN_PS.Text = gBaseDate.Year.ToString.PadLeft(4, "0").Substring(2, 2) + gBaseDate.Month.ToString.PadLeft(2, "0").Substring(0, 2)
            Finally
                ' Runs on success, on the empty-result exit and after the fallback, so the shared
                ' connection is not left open by this handler.
                gConString.Close()
            End Try
        End If
    End Sub

    Private Sub cmbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves from the contract code to tbD_PS. Other keys get the control's normal handling.
    ''' </summary>
    Private Sub cmbKodContract_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Re-applies the span selection used after number generation, so each return to the field
    ''' highlights the same editable part.
    ''' </summary>
    Private Sub tbN_PS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS.GotFocus
        tbN_PS.Select(4, 4)
    End Sub

    ''' <summary>
    ''' The tab page is switched before Focus because a control on a page that is not shown cannot
    ''' take focus.
    ''' </summary>
    Private Sub tbN_PS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbD_PRED.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the selection length keeps existing text from being highlighted on entry, so the
    ''' first keystroke does not replace the whole value. The same pattern repeats in the other
    ''' GotFocus handlers below.
    ''' </summary>
    Private Sub tbN_KONTR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KONTR.GotFocus
        tbN_KONTR.SelectionLength = 0
    End Sub

    Private Sub tbN_KONTR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_KONTR.Focus()
        End If
    End Sub

    Private Sub tbD_KONTR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.GotFocus
        tbD_KONTR.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Continues the contract chain: number, then date, then supplementary agreement number.
    ''' </summary>
    Private Sub tbD_KONTR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbN_DOPSOGL.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs the currency lookup when Enter or Tab is pressed in tbKVALK, then moves focus to the
    ''' amount field on both the found and not-found branches. VALW_GetName returning 0 means the
    ''' code was found, and valw_name then holds its name.
    ''' </summary>
    Private Sub cmbKVALK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKVALK.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            Dim valw_name As String = ""
            Dim valw_kodlat As String
            If VALW_GetName(Trim(tbKVALK.Text), valw_name) = 0 Then
                tbNameValw.Text = valw_name
                ' Only when adding a record is the currency copied into the debt-tab code and name
                ' fields. In edit mode those fields keep their saved values.
                If _userOperation = Action.Add Then
                    cmbF2_R62_G1.Text = tbKVALK.Text.Trim
                    tbNAMEV.Text = valw_name
                End If
                ' Reset before the call because the result code of VALW_GetKodLat is not checked,
                ' so a failed lookup leaves an empty code for LIBORRead.
                valw_kodlat = ""
                VALW_GetKodLat(Trim(tbKVALK.Text), valw_kodlat)
                ' The rate list is emptied first so each reload starts from nothing instead of
                ' adding to the previous currency's entries.
                cmbF2_R61_G2.Items.Clear()
                LIBORRead(cmbF2_R61_G2, valw_kodlat)
                ' Keeps the first three characters of the current rate text and replaces the rest
                ' with the latin currency code. For example, "ABCXYZ" with code "QRS" becomes
                ' "ABCQRS". Texts shorter than six characters are left as they are.
                If Len(cmbF2_R61_G2.Text.Trim) >= 6 Then
                    cmbF2_R61_G2.Text = Mid(cmbF2_R61_G2.Text, 1, 3) + valw_kodlat
                End If
            Else
                ' Unknown code: the name fields are cleared (the debt-tab copies only in add
                ' mode). The rate list is reloaded with an empty code and its text emptied, so no
                ' rate stays tied to the old currency.
                tbNameValw.Text = ""
                If _userOperation = Action.Add Then
                    cmbF2_R62_G1.Text = ""
                    tbNAMEV.Text = ""
                End If
                cmbF2_R61_G2.Items.Clear()
                LIBORRead(cmbF2_R61_G2, "")
                cmbF2_R61_G2.Text = ""
            End If
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub tbSUMK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.GotFocus
        tbSUMK.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Amount, then end date, then the remaining row-three fields, in a linear chain.
    ''' </summary>
    Private Sub tbSUMK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_END.Focus()
        End If
    End Sub

    Private Sub tbD_END_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.GotFocus
        tbD_END.SelectionLength = 0
    End Sub

    Private Sub tbD_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbR3_G7.Focus()
        End If
    End Sub

    Private Sub tbR3_G7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbR3_G7.GotFocus
        tbR3_G7.SelectionLength = 0
    End Sub

    Private Sub tbR3_G7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbR3_G7.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbF2_R3_G8.Focus()
        End If
    End Sub

    Private Sub tbF2_R3_G8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R3_G8.GotFocus
        tbF2_R3_G8.SelectionLength = 0
    End Sub

    Private Sub tbF2_R3_G8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R3_G8.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkF2_R3_G9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on the checkbox only moves focus here, so the check state is changed by other keys or
    ''' the mouse.
    ''' </summary>
    Private Sub chkF2_R3_G9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkF2_R3_G9.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbF2_R3_G10.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Named cmb but bound to the tbF2_R3_G10 text box. Enter moves to the service type list.
    ''' </summary>
    Private Sub cmbF2_R3_G10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R3_G10.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbVID_USLUG.Focus()
        End If
    End Sub

    Private Sub btnTransh_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnTransh.KeyDown
        ' Enter opens the tranche window modally, like a click.
        If e.KeyValue = Keys.Enter Then
            ' Setting both flags consumes the key here. SuppressKeyPress also keeps KeyPress from
            ' being raised for this Enter.
            e.Handled = True
            e.SuppressKeyPress = True
            ' Same constructor arguments as btnTransh_Click. The Using block disposes the dialog
            ' once ShowDialog returns. Keep the two call sites in step if the arguments change.
            Using frmTransh As New FrmTRANSH(_resident_id, _ps_id, PrReadOnly, False)
                frmTransh.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub tbN_PS_DR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_DR.GotFocus
        tbN_PS_DR.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter moves from this number field to the notes box.
    ''' </summary>
    Private Sub tbN_PS_DR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_DR.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPRIM.Focus()
        End If
    End Sub

    Private Sub tbN_PS_MOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_MOD.GotFocus
        tbN_PS_MOD.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Modification number, then its date, then the renegotiation signing date.
    ''' </summary>
    Private Sub tbN_PS_MOD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_MOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PS_MOD.Focus()
        End If
    End Sub

    Private Sub tbD_PS_MOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.GotFocus
        tbD_PS_MOD.SelectionLength = 0
    End Sub

    Private Sub tbD_PS_MOD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS_MOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_SIGN_PEREOF.Focus()
        End If
    End Sub

    Private Sub tbD_CLOSE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.GotFocus
        tbD_CLOSE.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' The closing date leads to the closing reason list, which in turn moves the chain to the
    ''' interest payments tab.
    ''' </summary>
    Private Sub tbD_CLOSE_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSE.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbO_CLOSE.Focus()
        End If
    End Sub

    Private Sub cmbO_CLOSE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.GotFocus
        cmbO_CLOSE.SelectionLength = 0
    End Sub

    Private Sub cmbO_CLOSE_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbO_CLOSE.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Switching to the payments tab comes before Focus, for the same reason as in
            ' tbN_PS_KeyDown.
            TabPS_Credit.SelectedTab = TabPaymentCredit
            tbF2_R61_G1.Focus()
        End If
    End Sub

    '-----------Платежи по процентам---------------------
    Private Sub tbF2_R61_G1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G1.GotFocus
        tbF2_R61_G1.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Interest payment chain: G1, then the rate list G2 that the currency lookup reloads, then G3
    ''' and G4.
    ''' </summary>
    Private Sub tbF2_R61_G1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R61_G1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbF2_R61_G2.Focus()
        End If
    End Sub

    Private Sub cmbF2_R61_G2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbF2_R61_G2.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbF2_R61_G3.Focus()
        End If
    End Sub

    Private Sub tbF2_R61_G3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G3.GotFocus
        tbF2_R61_G3.SelectionLength = 0
    End Sub

    Private Sub tbF2_R61_G3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R61_G3.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbF2_R61_G4.Focus()
        End If
    End Sub

    Private Sub tbF2_R61_G4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G4.GotFocus
        tbF2_R61_G4.SelectionLength = 0
    End Sub

    Private Sub tbF2_R61_G4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R61_G4.KeyDown
        If e.KeyCode = Keys.Enter Then

            ' The last interest field hands over to the debt tab, starting at its first amount
            ' field.
            TabPS_Credit.SelectedTab = TabZadolgnost
            tbF2_R62_G2.Focus()
        End If
    End Sub

    'Задолженность
    Private Sub tbF2_R62_G2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G2.GotFocus
        tbF2_R62_G2.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter moves to the date field of the debt section.
    ''' </summary>
    Private Sub tbF2_R62_G2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R62_G2.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbF2_R62_G3_DATE.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter steps through the five R65 checkboxes in a fixed order (MFK, EBRR, MB, DMFO, KRED),
    ''' with the last one leading to the investment tab.
    ''' </summary>
    Private Sub chkF2_R65_MFK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkF2_R65_MFK.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkF2_R65_EBRR.Focus()
        End If
    End Sub
    Private Sub chkF2_R65_EBRR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkF2_R65_EBRR.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkF2_R65_MB.Focus()
        End If
    End Sub

    Private Sub chkF2_R65_MB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkF2_R65_MB.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkF2_R65_DMFO.Focus()
        End If
    End Sub

    Private Sub chkF2_R65_DMFO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkF2_R65_DMFO.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkF2_R65_KRED.Focus()
        End If
    End Sub

    Private Sub chkF2_R65_KRED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkF2_R65_KRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Credit.SelectedTab = TabLabelInvestirovanie
            chkF2_R66_INVEST.Focus()
        End If
    End Sub

    'Инвестиции в ОС
    Private Sub chkF2_R66_INVEST_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkF2_R66_INVEST.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbF2_R67_SUM.Focus()
        End If
    End Sub

    Private Sub tbF2_R67_SUM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R67_SUM.GotFocus
        tbF2_R67_SUM.SelectionLength = 0
    End Sub

    Private Sub tbF2_R67_SUM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R67_SUM.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When the loan tab is enabled, only the page is selected and no field is focused
            ' explicitly. Otherwise the chain continues on the signatures page with the bank
            ' signer's position.
            If TabZAIM.Enabled = True Then
                TabPS_Credit.SelectedTab = TabZAIM
            Else
                TabPS_Credit.SelectedTab = TabPodpisi
                tbDOLUpolnomB.Focus()
            End If
        End If
    End Sub

    Private Sub tbDatePodpisiB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiB.GotFocus
        tbDatePodpisiB.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Bank signer block ends at its date and hands over to the first resident signer. Each signer
    ''' goes position, then name list, then date.
    ''' </summary>
    Private Sub tbDatePodpisiB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDatePodpisiB.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbDOLUpolnomR1.Focus()
        End If
    End Sub
    '-------------Поля подписания банка и резидента------------------------
    Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbDatePodpisiR1.Focus()
        End If
    End Sub

    Private Sub tbDatePodpisiR1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR1.GotFocus
        tbDatePodpisiR1.SelectionLength = 0
    End Sub

    Private Sub tbDatePodpisiR1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDatePodpisiR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbDOLUpolnomR2.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR2.GotFocus
        tbDOLUpolnomR2.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbFIOUpolnomR2.Focus()
        End If
    End Sub
    Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbDatePodpisiR2.Focus()
        End If
    End Sub
    Private Sub tbDatePodpisiR2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR2.GotFocus
        tbDatePodpisiR2.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' The second resident signer's date closes the loop, sending focus back to the contract code
    ''' on the first tab.
    ''' </summary>
    Private Sub tbDatePodpisiR2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDatePodpisiR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            cmbKodContract.Focus()
        End If
    End Sub
    Private Sub tbDOLUpolnomB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomB.GotFocus
        tbDOLUpolnomB.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbFIOUpolnomB.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR1.GotFocus
        tbDOLUpolnomR1.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbFIOUpolnomR1.Focus()
        End If
    End Sub
    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbDatePodpisiB.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The combo index is used directly as a row index into DS_UpolnomBID.Tables(0), so the list
    ''' items must stay in the same order and count as the table rows. Index -1 (no selection)
    ''' changes nothing, and a null position clears the box.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        Dim I As Integer
        I = cmbFIOUpolnomB.SelectedIndex
        If I >= 0 Then
            If IsDBNull(DS_UpolnomBID.Tables(0).Rows(I).Item("DOL")) Then
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = Trim(DS_UpolnomBID.Tables(0).Rows(I).Item("DOL"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both resident signer lists read positions from the same DS_UpolnomRID table, so both lists
    ''' must be filled in that table's row order.
    ''' </summary>
    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim I As Integer
        I = cmbFIOUpolnomR1.SelectedIndex
        If I >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(I).Item("DOL")) Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = Trim(DS_UpolnomRID.Tables(0).Rows(I).Item("DOL"))
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim I As Integer
        I = cmbFIOUpolnomR2.SelectedIndex
        If I >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(I).Item("DOL")) Then
                tbDOLUpolnomR2.Text = ""
            Else
                tbDOLUpolnomR2.Text = Trim(DS_UpolnomRID.Tables(0).Rows(I).Item("DOL"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the country name for the trimmed code. A return of 0 means found. The _EndSysDate
    ''' output is not used. The same lookup runs on selection, on Enter and on Validated, so the
    ''' name follows the code however it was entered.
    ''' </summary>
    Private Sub cmbKODS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.SelectedIndexChanged
        Dim OKSM_N As String = ""
        Dim S_K As String = Trim(cmbKODS.Text)
        Dim _EndSysDate As Boolean = False
        If OKSMT_GetName(S_K, OKSM_N, _EndSysDate) = 0 Then
            tbNAMES.Text = OKSM_N
        Else
            tbNAMES.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as on selection, repeated for a typed code confirmed with Enter, before moving
    ''' on to the end date.
    ''' </summary>
    Private Sub cmbKODS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS.KeyDown
        Dim OKSM_N As String = ""
        If e.KeyCode = Keys.Enter Then
            Dim S_K As String = Trim(cmbKODS.Text)
            Dim _EndSysDate As Boolean = False
            If OKSMT_GetName(S_K, OKSM_N, _EndSysDate) = 0 Then
                tbNAMES.Text = OKSM_N
            Else
                tbNAMES.Text = ""
            End If
            tbDEND.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Covers leaving the field by mouse or Tab, where neither selection change nor Enter runs.
    ''' </summary>
    Private Sub cmbKODS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.Validated
        Dim OKSM_N As String = ""
        Dim S_K As String = Trim(cmbKODS.Text)
        Dim _EndSysDate As Boolean = False
        If OKSMT_GetName(S_K, OKSM_N, _EndSysDate) = 0 Then
            tbNAMES.Text = OKSM_N
        Else
            tbNAMES.Text = ""
        End If
    End Sub

    Private Sub tbN_RAZR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_RAZR.GotFocus
        tbN_RAZR.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Permit chain: number, date, amount, country code, end date, then currency list.
    ''' </summary>
    Private Sub tbN_RAZR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_RAZR.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_RAZR.Focus()
        End If
    End Sub

    Private Sub tbD_RAZR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_RAZR.GotFocus
        tbD_RAZR.SelectionLength = 0
    End Sub

    Private Sub tbD_RAZR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_RAZR.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUM_RAZR.Focus()
        End If
    End Sub

    Private Sub tbSUM_RAZR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_RAZR.GotFocus
        tbSUM_RAZR.SelectionLength = 0
    End Sub

    Private Sub tbSUM_RAZR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUM_RAZR.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbKODS.Focus()
        End If
    End Sub

    Private Sub tbDEND_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND.GotFocus
        tbDEND.SelectionLength = 0
    End Sub
    Private Sub tbDEND_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDEND.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbVALK4.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Copies the current permit row into the edit boxes. Each column is located by name through
    ''' GetColNumberByName on the grid's table style, so reordering columns does not break the
    ''' mapping. Null values become empty text, and dates are shown as dd.MM.yyyy.
    ''' </summary>
    Private Sub gridRAZRESH_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridRAZRESH.CurrentCellChanged
        If gridRAZRESH.CurrentRowIndex >= 0 Then
            If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "N_RAZR"))) Then
                tbN_RAZR.Text = ""
            Else
                tbN_RAZR.Text = gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "N_RAZR"))
            End If
            If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_RAZR"))) Then
                tbD_RAZR.Text = ""
            Else
                tbD_RAZR.Text = Format(CDate(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_RAZR"))), "dd.MM.yyyy")
            End If
            If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "SUM_RAZR"))) Then
                tbSUM_RAZR.Text = ""
            Else
                tbSUM_RAZR.Text = gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "SUM_RAZR"))
            End If
            If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "KODS"))) Then
                cmbKODS.Text = ""
            Else
                cmbKODS.Text = gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "KODS"))
            End If
            If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_END"))) Then
                tbDEND.Text = ""
            Else
                tbDEND.Text = Format(CDate(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_END"))), "dd.MM.yyyy")
            End If
            ' FindStringExact returns -1 when no list item matches, which leaves the currency list
            ' with no selection.
            cmbVALK4.SelectedIndex = cmbVALK4.FindStringExact(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "VALK")))
        End If
    End Sub

    ''' <summary>
    ''' Opens the tranche window modally for the current resident and deal, with the form's
    ''' read-only flag passed through.
    ''' </summary>
    Private Sub btnTransh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTransh.Click
        Using frmTransh As New FrmTRANSH(_resident_id, _ps_id, PrReadOnly, False)
            frmTransh.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Chr(Keys.Enter) is the carriage return character (code 13). Marking it handled at form level
    ''' stops default processing of the Enter character that the KeyDown handlers use for
    ''' navigation.
    ''' </summary>
    Private Sub FrmPS_Credit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If CStr(e.KeyChar) = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbD_PLAT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PLAT.GotFocus
        tbD_PLAT.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Payment schedule chain: date, amount, then the currency list CmbVALK63.
    ''' </summary>
    Private Sub tbD_PLAT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PLAT.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMP.Focus()
        End If
    End Sub

    Private Sub tbSUMP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.GotFocus
        tbSUMP.SelectionLength = 0
    End Sub

    Private Sub tbSUMP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = Keys.Enter Then
            CmbVALK63.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies the current schedule row into the edit boxes. Unlike the permit grid, no null checks
    ''' are made. The date goes through CDate and is shown as dd.MM.yyyy, the SUMK column feeds
    ''' tbSUMP, and the currency is trimmed before the exact match. A match of -1 clears the list
    ''' selection.
    ''' </summary>
    Private Sub gridGRAF_PLAT_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridGRAF_PLAT.CurrentCellChanged
        If gridGRAF_PLAT.CurrentRowIndex >= 0 Then
            tbD_PLAT.Text = Format(CDate(gridGRAF_PLAT.Item(gridGRAF_PLAT.CurrentRowIndex, GetColNumberByName(tsgridGRAF_PLAT, tsgridGRAF_PLATColumnsCount, "D_PLAT"))), "dd.MM.yyyy")
            tbSUMP.Text = gridGRAF_PLAT.Item(gridGRAF_PLAT.CurrentRowIndex, GetColNumberByName(tsgridGRAF_PLAT, tsgridGRAF_PLATColumnsCount, "SUMK"))
            CmbVALK63.SelectedIndex = CmbVALK63.FindStringExact(Trim(gridGRAF_PLAT.Item(gridGRAF_PLAT.CurrentRowIndex, GetColNumberByName(tsgridGRAF_PLAT, tsgridGRAF_PLATColumnsCount, "VALK"))))
        End If
    End Sub

End Class
