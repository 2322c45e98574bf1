' Keeps the form's grid of debt-change records and its linked-contract fields in step with the
' database. Load_ZADOL runs a select procedure for the current bank, resident and passport ids,
' binds the result to FGridZadol and builds its column layout. The add and edit buttons open
' FrmZADOLD, delete runs a delete procedure and reloads, and ChangeZadolInForm reselects a row by
' its record id. The contract buttons change _dog_id and _dog_npp and then call Read_DOGOVOR to
' refill the contract fields. The remaining handlers move focus on Enter and route date boxes
' through FiltrInputDate and FormatInputDate.
Imports BCCAS.BankLicense
Imports BCCAS.Data

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ZadolCount is set before DefButtonZadol runs, so that call sees the new row count.
    ''' </summary>
    Public Sub Load_ZADOL()
        Dim ds As New DataSet
        Dim ZadolTableStyle As New DataGridTableStyle
        Dim curr_index As Integer = 0

        Try
            ' The ids are joined into the EXECUTE text, and the result table is named ZADOL. The
            ' same name must match DataMember and the table style's MappingName, or the style
            ' below is not applied.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE PS_IZMEN_ZADOL_SELECT @BANK_ID     = " & Global.BCCAS.Current.Bank.ID.ToString & _
                                                               ", @RESIDENT_ID = " & Me._resident_id.ToString & _
                                                               ", @PS_ID       = " & Me._ps_id.ToString, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds, "ZADOL")

            ' The old style is dropped before rebinding, so a style left from an earlier load
            ' cannot map onto the new table while the new one is being built.
            FGridZadol.TableStyles.Clear()
            FGridZadol.DataSource = ds
            FGridZadol.DataMember = "ZADOL"

            ' ChangeZadolInForm scans exactly this many rows, so the count must be refreshed on
            ' every reload.
            ZadolCount = ds.Tables(0).Rows.Count
            DefButtonZadol()

            curr_index = 0
            ZadolTableStyle.GridColumnStyles.Clear()
            ZadolTableStyle.AllowSorting = True
            ZadolTableStyle.ReadOnly = True
            ZadolTableStyle.ColumnHeadersVisible = False
            ZadolTableStyle.MappingName = "ZADOL"
            ZadolTableStyle.RowHeadersVisible = True
            ZadolTableStyle.AlternatingBackColor = Color.LightGray
            ZadolTableStyle.BackColor = Color.WhiteSmoke
            ZadolTableStyle.PreferredRowHeight = 19

            ' Columns get a style in result-set order, and only the six names handled here get
            ' one. A table style with explicit column styles shows only those columns, so any
            ' other returned column stays hidden.
            For i As Integer = 0 To ds.Tables(0).Columns.Count - 1

                Dim TextCol As New DataGridTextBoxColumn
                TextCol.ReadOnly = True
                TextCol.NullText = ""
                TextCol.Alignment = HorizontalAlignment.Left

                Select Case Trim(ds.Tables(0).Columns(i).ColumnName)
                    ' IZM_ID gets a zero-width style, so it is invisible but keeps its grid
                    ' column. Edit, delete and ChangeZadolInForm read the record id from column 0,
                    ' so IZM_ID has to come first in the result.
                    Case "IZM_ID"
                        TextCol.MappingName = "IZM_ID"
                        TextCol.Width = 0
                        ZadolTableStyle.GridColumnStyles.Add(TextCol)
                        curr_index += 1

                    Case "D_IZM"
                        TextCol.HeaderText = "Дата изменения"
                        TextCol.MappingName = "D_IZM"
                        TextCol.Width = 100
                        TextCol.Alignment = HorizontalAlignment.Center
                        ' Dates show as two-digit day, two-digit month and four-digit year,
                        ' separated by dots.
                        TextCol.Format = "dd.MM.yyyy"
                        ZadolTableStyle.GridColumnStyles.Add(TextCol)
                        curr_index += 1

                    Case "DESCRIPTION"
                        TextCol.HeaderText = "Вид изменения"
                        TextCol.MappingName = "DESCRIPTION"
                        TextCol.Width = 100
                        TextCol.Alignment = HorizontalAlignment.Left
                        ZadolTableStyle.GridColumnStyles.Add(TextCol)
                        curr_index += 1

                    Case "VALK"
                        TextCol.HeaderText = "Код валюты"
                        TextCol.MappingName = "VALK"
                        TextCol.Width = 120
                        TextCol.Alignment = HorizontalAlignment.Center
                        ZadolTableStyle.GridColumnStyles.Add(TextCol)
                        curr_index += 1

                    Case "SUMK"
                        TextCol.HeaderText = "Сумма"
                        TextCol.MappingName = "SUMK"
                        TextCol.Width = 150
                        TextCol.Alignment = HorizontalAlignment.Right
                        ZadolTableStyle.GridColumnStyles.Add(TextCol)
                        curr_index += 1

                    Case "PRIM"
                        TextCol.HeaderText = "Примечание"
                        TextCol.MappingName = "PRIM"
                        TextCol.Width = 150
                        TextCol.Alignment = HorizontalAlignment.Left
                        ZadolTableStyle.GridColumnStyles.Add(TextCol)
                        curr_index += 1

                End Select
            Next
            FGridZadol.TableStyles.Clear()
            FGridZadol.TableStyles.Add(ZadolTableStyle)
            ' CurrentRowIndex is -1 when the table is empty, so the first row is highlighted only
            ' when at least one row exists.
            If FGridZadol.CurrentRowIndex >= 0 Then FGridZadol.Select(0)

        Catch exp As Exception
            MsgError("Ошибка чтения информации из таблицы ZADOL." & ControlChars.NewLine & exp.ToString, "Сообщение")
        Finally
            ' The connection is closed on both the success path and the error path.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Does a linear scan over the first ZadolCount rows, comparing column 0 with the id and
    ''' unselecting each row it passes. Rows after the match keep their state. For ids 7, 12, 15 and
    ''' a target of 12, row 0 is unselected and the scan stops with ZADOL_POS = 1. If the id is
    ''' absent, row 0 becomes current when any rows exist.
    ''' </summary>
    Public Shared Sub ChangeZadolInForm(ByVal intNewZadol_ID As Integer)

        Dim i As Integer
        Dim pr_find As Boolean = False
        Dim ZADOL_POS As Integer

        For i = 0 To ZadolCount - 1
            FGridZadol.UnSelect(i)
            ' CInt needs a numeric cell value; an empty or non-numeric cell throws here.
            If CInt(FGridZadol.Item(i, 0)) = intNewZadol_ID Then
                pr_find = True
                ZADOL_POS = i
                Exit For
            End If
        Next
        If pr_find Then
            FGridZadol.CurrentRowIndex = ZADOL_POS
            FGridZadol.Select(ZADOL_POS)
        Else
            If ZadolCount > 0 Then
                FGridZadol.CurrentRowIndex = 0
                FGridZadol.Select(0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Paint fires on every redraw, so this keeps the current row highlighted after scrolling or
    ''' repainting.
    ''' </summary>
    Private Sub gridZADOL_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridZADOL.Paint
        If gridZADOL.CurrentRowIndex >= 0 Then
            gridZADOL.Select(gridZADOL.CurrentRowIndex)
        End If
    End Sub

    Private Sub btnAddZadol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddZadol.Click
        ' Insert passes 0 as the record id, along with the trimmed passport and close dates from
        ' the form.
        Dim frmZadol As New FrmZADOLD(Action.Insert, Me._resident_id, Me._ps_id, tbD_PS.Text.Trim, tbD_CLOSE.Text.Trim, 0)
        frmZadol.ShowDialog()
    End Sub

    Private Sub btnEditZadol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditZadol.Click
        ' Requires a current row: the record id comes from column 0 of that row.
        Dim frmZadol As New FrmZADOLD(Action.Edit, Me._resident_id, Me._ps_id, tbD_PS.Text.Trim, tbD_CLOSE.Text.Trim, CInt(FGridZadol.Item(FGridZadol.CurrentRowIndex, 0)))
        frmZadol.ShowDialog()
    End Sub

    Private Sub btnDelZadol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelZadol.Click
        DeleteZadol()
    End Sub

    Private Sub DeleteZadol()
        Dim ds As New DataSet
        Dim rc As Integer
        ' DefaultButton2 makes Cancel the default, so pressing Enter on the prompt does not
        ' delete.
        Dim res As MsgBoxResult = MsgBox("Вы действительно хотите удалить сведения об изменении задолженности ?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, "Удаление сведений об изменении задолженности")

        If res = MsgBoxResult.Ok Then
            Try
                ' The procedure returns a result set with an RC column. @RC = 0 only supplies an
                ' input value, and the user's UID goes with the request.
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE PS_IZMEN_ZADOL_DELETE  @BANK_ID     = " & Global.BCCAS.Current.Bank.ID.ToString & _
                                                                    ", @RESIDENT_ID = " & Me._resident_id.ToString & _
                                                                    ", @PS_ID       = " & Me._ps_id.ToString & _
                                                                    ", @IZM_ID      = " & FGridZadol.Item(FGridZadol.CurrentRowIndex, 0).ToString & _
                                                                    ", @UID" & vbTab & vbTab & "     = " & Global.BCCAS.Current.User.UID.ToString & _
                                                                    ", @RC          = 0", gConString)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(ds)

                ' Only the first row's RC is read. If no row comes back, the indexing throws and
                ' the Catch reports a generic delete error.
                rc = CInt(ds.Tables(0).Rows(0).Item("RC"))

                ' RC 0 reloads the grid and confirms. RC 10, 100 and 200 each show their own
                ' message. Any other code shows nothing and leaves the grid as it was.
                Select Case rc
                    Case 0 ' Все OK
                        ' Load_ZADOL has its own Finally that closes the connection; the Finally
                        ' below then closes it again.
                        Load_ZADOL()
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление сведений об изменении задолженности")
                    Case 10
                        MsgError("Ошибка при удалении сведений об изменении задолженности.", "Удаление сведений об изменении задолженности")
                    Case 100
                        MsgError("Ошибка при регистрации события.", "Удаление сведений об изменении задолженности")
                    Case 200
                        MsgError("Ошибка при записи даты коррекции Паспорта сделки.", "Удаление сведений об изменении задолженности")
                End Select

            Catch exp As Exception
                MsgError("Ошибка при удалении сведений об изменении задолженности." & ControlChars.NewLine & exp.ToString, "Удаление сведений об изменении задолженности")
            Finally
                gConString.Close()
            End Try
        End If

    End Sub

    Private Sub gridZADOL_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridZADOL.DoubleClick
        ' Double-click goes through PerformClick, so it only raises the edit click when
        ' btnEditZadol can be selected (enabled and visible).
        btnEditZadol.PerformClick()
    End Sub

    Private Sub cmbF2_R62_G1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbF2_R62_G1.KeyDown
        ' Enter moves focus along a fixed field order instead of using the tab order.
        If e.KeyCode = Keys.Enter Then tbF2_R62_G2.Focus()
    End Sub

    Private Sub tbD_CLOSE_DR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_DR.TextChanged
        ' Each date box follows the same pattern: TextChanged passes the box to FiltrInputDate,
        ' GotFocus clears the selection, and LostFocus calls FormatInputDate with True.
        FiltrInputDate(tbD_CLOSE_DR)
    End Sub

    Private Sub tbD_CLOSE_DR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_CLOSE_DR.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPRIM.Focus()
        End If
    End Sub

    Private Sub tbD_CLOSE_DR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_DR.GotFocus
        ' With no selection on entry, the first typed character does not replace the whole date.
        tbD_CLOSE_DR.SelectionLength = 0
    End Sub

    Private Sub tbD_CLOSE_DR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_DR.LostFocus
        FormatInputDate(tbD_CLOSE_DR, True)
    End Sub

    Private Sub tbD_PRED_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The tab is switched first, because Focus does nothing for a control on a page that
            ' is not shown.
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbNameR.Focus()
        End If
    End Sub

    Private Sub tbD_PRED_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.GotFocus
        tbD_PRED.SelectionLength = 0
    End Sub

    Private Sub tbD_PRED_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.LostFocus
        FormatInputDate(tbD_PRED, True)
    End Sub

    Private Sub tbD_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED.TextChanged
        FiltrInputDate(tbD_PRED)
    End Sub

    Private Sub tbD_PRED_PEREOF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.GotFocus
        tbD_PRED_PEREOF.SelectionLength = 0
    End Sub

    Private Sub tbD_PRED_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbPRIM.Focus()
        End If
    End Sub

    Private Sub tbD_PRED_PEREOF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.LostFocus
        FormatInputDate(tbD_PRED_PEREOF, True)
    End Sub

    Private Sub tbD_PRED_PEREOF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.TextChanged
        FiltrInputDate(tbD_PRED_PEREOF)
    End Sub

    Private Sub tbN_PS_DR_TextChanged(sender As Object, e As EventArgs) Handles tbN_PS_DR.TextChanged
        ' A close date is allowed only when a number is present. Disabling the box fires
        ' EnabledChanged, which clears its text.
        If tbN_PS_DR.Text.Trim.Length > 0 Then
            tbD_CLOSE_DR.Enabled = True
        Else
            tbD_CLOSE_DR.Enabled = False
        End If
    End Sub

    Private Sub tbD_CLOSE_DR_EnabledChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE_DR.EnabledChanged
        ' When EnabledChangedByForm() returns True, the text is left as it is even though the box
        ' is disabled.
        If EnabledChangedByForm() Then Exit Sub
        If tbD_CLOSE_DR.Enabled = False Then
            tbD_CLOSE_DR.Text = ""
        End If
    End Sub

    Private Sub tbD_SIGN_PEREOF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.TextChanged
        FiltrInputDate(tbD_SIGN_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_GotFocus(sender As Object, e As EventArgs) Handles tbD_SIGN_PEREOF.GotFocus
        tbD_SIGN_PEREOF.SelectionLength = 0
    End Sub

    Private Sub tbD_SIGN_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SIGN_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PRED_PEREOF.Focus()
        End If
    End Sub

    Private Sub BtnPS_MOD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPS_MOD.Click
        Dim frmPsMod As New FrmPS_MOD(Me._resident_id, Me._ps_id, Me.PrReadOnly, False)
        ' D_PS is set through the class name before ShowDialog, so the dialog can read it while it
        ' is open.
        FrmPS_MOD.D_PS = Me.tbD_PS.Text.Trim
        frmPsMod.ShowDialog()
        frmPsMod.Dispose()
        ' Runs only after the dialog closes and is disposed, so the latest change is re-read once
        ' the user is done.
        Read_Last_Pereof_PS()
    End Sub

    Private Sub tbN_DOPSOGL_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_DOPSOGL.Focus()
        End If
    End Sub

    Private Sub tbD_DOPSOGL_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbKVALK.Focus()
        End If
    End Sub

    Private Sub tbD_DOPSOGL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.LostFocus
        FormatInputDate(tbD_DOPSOGL, True)
    End Sub

    Private Sub tbD_DOPSOGL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.TextChanged
        FiltrInputDate(tbD_DOPSOGL)
    End Sub

    Private Sub btnFindDogovor_Click(sender As Object, e As EventArgs) Handles btnFindDogovor.Click
        Dim frmDogSelect As FrmDogovorSelection
        Dim RowCurr As DataGridViewRow
        ' Non-positive contract ids and numbers are sent as 0. The contract kind is the first
        ' character of cmbKodContract as an integer (text starting with 3 gives 3), or -2 when the
        ' box is empty; a non-digit first character makes CInt throw.
        frmDogSelect = New FrmDogovorSelection(MDI.MDIForm.UK, Me._resident_id, Me._ps_id, CInt(IIf(Me._dog_id > 0, Me._dog_id, 0)), CInt(IIf(Me._dog_npp > 0, Me._dog_npp, 0)), If(cmbKodContract.Text.Length > 0, CInt(cmbKodContract.Text.Substring(0, 1)), -2))
        frmDogSelect.ShowDialog()

        ' DOGOVOR_INFO stays Nothing when the dialog closes without a selection, and then the form
        ' is left unchanged.
        If Not frmDogSelect.DOGOVOR_INFO Is Nothing Then
            RowCurr = frmDogSelect.DOGOVOR_INFO
            ' Reloads only when no contract is set yet or the chosen id or number differs. For
            ' example, current 5/2 with a selection of 5/3 reloads; a selection of 5/2 does not.
            ' Or evaluates every operand, so each cell is converted.
            If Me._dog_id = 0 Or Me._dog_id <> CInt(RowCurr.Cells("DOG_ID").FormattedValue) Or _
                Me._dog_npp <> CInt(RowCurr.Cells("DOG_NPP").FormattedValue) Then
                Me._dog_id = CInt(RowCurr.Cells("DOG_ID").FormattedValue)
                Me._dog_npp = CInt(RowCurr.Cells("DOG_NPP").FormattedValue)
                ' Read_DOGOVOR later overwrites _dog_type from the VID_KONTR column.
                Me._dog_type = CStr(RowCurr.Cells("VID_KONTR").FormattedValue)
                Read_DOGOVOR()
            End If
        End If
        frmDogSelect.Dispose()
    End Sub

    ''' <summary>
    ''' Locks the contract number and date fields and disables the partner group, so they can only
    ''' be filled from a chosen contract.
    ''' </summary>
    Private Sub PrepareForAddDOGOVOR()
        GpbIN_PART.Enabled = False
        tbN_KONTR.ReadOnly = True
        tbD_KONTR.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Fills the contract fields from the row matching _resident_id, _dog_id and _dog_npp. When
    ''' PR_LOAD is True, cmbVID_USLUG is left untouched, so a value set by the caller survives.
    ''' </summary>
    Private Sub Read_DOGOVOR(Optional ByVal PR_LOAD As Boolean = False)
        Dim ds As New DataSet

        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE DOGOVOR_SELECT_BY_NPP  @BANK_ID     = " & gBANK_ID.ToString & _
                                                                  ", @RESIDENT_ID = " & Me._resident_id.ToString & _
                                                                  ", @DOG_ID      = " & Me._dog_id.ToString & _
                                                                  ", @DOG_NPP     = " & Me._dog_npp.ToString, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' With no matching row, the form shows an error, closes and disposes itself, then
            ' exits. The Finally still closes the connection.
            If ds.Tables(0).Rows.Count <= 0 Then
                MsgError("Договор не найден.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            tbInPartner.Text = ds.Tables(0).Rows(0).Item("NAMEP").ToString.Trim

            If IsDBNull(ds.Tables(0).Rows(0).Item("NAMES")) Then
                tbCountry.Text = ""
            Else
                tbCountry.Text = ds.Tables(0).Rows(0).Item("NAMES").ToString.Trim
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("KODS")) Then
                tbKod.Text = ""
            Else
                tbKod.Text = ds.Tables(0).Rows(0).Item("KODS").ToString.Trim
            End If

            ' N_KONTR and D_KONTR are read without a DBNull test. A null there jumps to the Catch,
            ' leaving the fields above already filled.
            tbN_KONTR.Text = Trim(ds.Tables(0).Rows(0).Item("N_KONTR"))
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("N_DOPSOGL")) Then
                tbN_DOPSOGL.Text = ds.Tables(0).Rows(0).Item("N_DOPSOGL").ToString.Trim
            Else
                tbN_DOPSOGL.Text = ""
            End If
            tbD_KONTR.Text = Format(Convert.ToDateTime(ds.Tables(0).Rows(0).Item("D_KONTR")), "dd.MM.yyyy")
            If Not IsDBNull(ds.Tables(0).Rows(0).Item("D_DOPSOGL")) Then
                tbD_DOPSOGL.Text = Format(Convert.ToDateTime(ds.Tables(0).Rows(0).Item("D_DOPSOGL")), "dd.MM.yyyy")
            Else
                tbD_DOPSOGL.Text = ""
            End If
            tbKVALK.Text = ds.Tables(0).Rows(0).Item("KVALK").ToString.Trim

            If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK")) Then
                ' A null amount shows a fixed marker text instead of an empty box, so the amount
                ' field is never blank after a load.
                tbSUMK.Text = "б/с"
            Else
                tbSUMK.Text = ds.Tables(0).Rows(0).Item("SUMK").ToString.Trim
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("D_END")) Then
                tbD_END.Text = ""
            Else
                tbD_END.Text = Format(ds.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If

            If IsDBNull(ds.Tables(0).Rows(0).Item("R3_G7")) Then
                tbR3_G7.Text = ""
            Else
                tbR3_G7.Text = ds.Tables(0).Rows(0).Item("R3_G7").ToString.Trim
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("F2_R3_G8")) Then
                tbF2_R3_G8.Text = ""
            Else
                tbF2_R3_G8.Text = ds.Tables(0).Rows(0).Item("F2_R3_G8").ToString.Trim
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("F2_R3_G9")) Then
                ' The box is checked whenever the column is non-null, whatever its value.
                chkF2_R3_G9.Checked = False
            Else
                chkF2_R3_G9.Checked = True
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9")) Then
                tbF2_R3_G10.Text = ""
            Else
                tbF2_R3_G10.Text = ds.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9").ToString.Trim
            End If
            If PR_LOAD = False Then
                If IsDBNull(ds.Tables(0).Rows(0).Item("VID_USLUG")) Then
                    cmbVID_USLUG.Text = ""
                Else
                    ' FindStringExact returns -1 when the text is not in the list, which leaves no
                    ' item selected.
                    cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(ds.Tables(0).Rows(0).Item("VID_USLUG").ToString.Trim)
                End If

            End If
            Me._dog_type = ds.Tables(0).Rows(0).Item("VID_KONTR").ToString

        Catch exp As Exception
            ' Only exp.Message is shown here, while Load_ZADOL shows the full exception text.
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & ControlChars.NewLine & exp.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    Private Sub cmbO_CLOSE_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.SelectedIndexChanged
        If cmbO_CLOSE.SelectedIndex >= 0 Then
            ' ArrayOsnClosePS is indexed with the combo index, so it must hold one tooltip per
            ' item, in the same order.
            TTKodUsl.SetToolTip(cmbO_CLOSE, ArrayOsnClosePS(cmbO_CLOSE.SelectedIndex))
        Else
            TTKodUsl.SetToolTip(cmbO_CLOSE, "")
        End If
    End Sub
    Private Sub cmbO_CLOSE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.TextChanged
        Dim txt As String = cmbO_CLOSE.Text.Trim
        ' Typed text gets the same tooltip as a selection only when the trimmed text equals an
        ' item exactly; otherwise the tooltip is cleared.
        If cmbO_CLOSE.Items.IndexOf(txt) >= 0 Then
            TTKodUsl.SetToolTip(cmbO_CLOSE, ArrayOsnClosePS(cmbO_CLOSE.Items.IndexOf(txt)))
        Else
            TTKodUsl.SetToolTip(cmbO_CLOSE, "")
        End If
    End Sub

    Private Sub tbF2_R62_G3_DATE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G3_DATE.TextChanged
        FiltrInputDate(tbF2_R62_G3_DATE)
    End Sub

    Private Sub tbF2_R62_G3_DATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G3_DATE.GotFocus
        tbF2_R62_G3_DATE.SelectionLength = 0
    End Sub

    Private Sub tbF2_R62_G3_DATE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbF2_R62_G3_DATE.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter jumps to the payment schedule when that tab is enabled, and otherwise to the
            ' counterpart organization tab.
            If TabGrafPayment.Enabled Then
                TabPS_Credit.SelectedTab = TabGrafPayment
                tbD_PLAT.Focus()
            Else
                TabPS_Credit.SelectedTab = TabInOrganization
                chkF2_R65_MFK.Focus()
            End If
        End If
    End Sub

    Private Sub tbF2_R62_G3_DATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G3_DATE.LostFocus
        FormatInputDate(tbF2_R62_G3_DATE, True)
    End Sub

    Private Sub BtnClrDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClrDogovor.Click
        ' Zeroing both ids means no contract is linked. Clearing tbN_KONTR fires its TextChanged,
        ' which disables the edit and clear buttons; _dog_type is not reset.
        Me._dog_id = 0
        Me._dog_npp = 0
        tbInPartner.Text = ""
        tbCountry.Text = ""
        tbKod.Text = ""
        tbN_KONTR.Text = ""
        tbD_KONTR.Text = ""
        tbN_DOPSOGL.Text = ""
        tbD_DOPSOGL.Text = ""
        tbKVALK.Text = ""
        tbNameValw.Text = ""
        tbSUMK.Text = ""
        tbD_END.Text = ""
        tbR3_G7.Text = ""
        tbF2_R3_G8.Text = ""
        chkF2_R3_G9.Checked = False
        tbF2_R3_G10.Text = ""
        cmbVID_USLUG.Text = ""
    End Sub

    Private Sub tbN_PS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS.Validated
        Me.tbN_PS.Text = Me.tbN_PS.Text.ToUpper
    End Sub

    Private Sub btnSelectVID_USLUG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectVID_USLUG.Click
        ' sKOD is cleared before the dialog, so a non-empty value afterwards can only have been
        ' set while the dialog was open. The current text is passed as the code to look up.
        Dim frmSelect As New FrmVidopOrVid_Uslug("28.10.2008", "")
        sKOD = ""
        If cmbVID_USLUG.Text.Trim.Length > 0 Then
            frmSelect.sKODForFind = cmbVID_USLUG.Text.Trim
        Else
            frmSelect.sKODForFind = ""
        End If
        frmSelect.Tag = "List_VID_USLUG"
        frmSelect.ShowDialog()
        If sKOD.Trim.Length > 0 Then
            cmbVID_USLUG.Text = sKOD
        End If
    End Sub

    Private Sub btnAddDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDogovor.Click
        DOGOVORAdd()
    End Sub

    Private Sub DOGOVORAdd()
        ' The current ids and the kind code from tbKodContract are passed in. Afterwards a result
        ' is taken only when both NewDOG_ID and NewDOG_NPP are positive, and it is reloaded only
        ' when it differs from the current contract.
        Dim frmDOGOVORS As New FrmDOGOVOR_Credit(Action.Insert, Me._resident_id, Me._dog_id, Me._dog_npp, tbKodContract.Text.Trim, True)
        frmDOGOVORS.ShowDialog()
        If frmDOGOVORS.NewDOG_ID > 0 And frmDOGOVORS.NewDOG_NPP > 0 Then

            If Me._dog_id <> frmDOGOVORS.NewDOG_ID Or Me._dog_npp <> frmDOGOVORS.NewDOG_NPP Then
                Me._dog_id = frmDOGOVORS.NewDOG_ID
                Me._dog_npp = frmDOGOVORS.NewDOG_NPP
                Read_DOGOVOR()
            End If

        End If
    End Sub

    Private Sub btnEditDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditDogovor.Click
        DOGOVOREdit()
    End Sub

    Private Sub DOGOVOREdit()
        ' An empty kind code is passed for edit. The contract is re-read after every close,
        ' whether or not anything was saved.
        Dim frmDOGOVOR As New FrmDOGOVOR_Credit(Action.Edit, Me._resident_id, Me._dog_id, Me._dog_npp, "", True)
        frmDOGOVOR.ShowDialog()
        Read_DOGOVOR()
    End Sub

    Private Sub tbN_KONTR_TextChanged(sender As Object, e As EventArgs) Handles tbN_KONTR.TextChanged
        ' The edit and clear buttons follow the contract number, so they switch on after
        ' Read_DOGOVOR and off after BtnClrDogovor.
        If tbN_KONTR.Text.Trim.Length > 0 Then
            btnEditDogovor.Enabled = True
            BtnClrDogovor.Enabled = True
        Else
            btnEditDogovor.Enabled = False
            BtnClrDogovor.Enabled = False
        End If
    End Sub

    Private Sub SaveValueFieldsDogovor()
        ' Copies the currency code text into strKVALK as it stands, without trimming.
        strKVALK = tbKVALK.Text
    End Sub

End Class
