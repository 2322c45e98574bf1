' Runs the form's four document searches, each with its own set of input boxes, its own stored
' procedure and its own result grid. Every routine follows the same path: trim the free-text boxes
' in place, refuse to search when no criterion is set, and build a stored-procedure command from
' the boxes. It then runs the command through Security.Sql.ExecuteQuery and loads the returned
' table into the grid if CheckMaxRowCount allows. cmbGroups and cmbResidents are shared by all
' four routines, so a group or resident chosen once filters whichever search runs next.
Imports BCCAS

Partial Public Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searches with dbo.FIND_DOGOVOR and loads the result into GridDogovor. Each box that is left
    ''' empty becomes a DBNull parameter rather than being omitted.
    ''' </summary>
    Private Sub SearchDogovor()
        ' Trimmed text is written back to the boxes so that the emptiness test below and the
        ' values sent to the server both see the trimmed text. A box holding only spaces therefore
        ' counts as empty.
        tbD_U_ISB_ID.Text = tbD_U_ISB_ID.Text.Trim
        tbN_KONTR.Text = tbN_KONTR.Text.Trim
        tbN_DOPSOGL.Text = tbN_DOPSOGL.Text.Trim
        ' The group counts as unset when its SelectedValue is Nothing or -1, and the resident
        ' counts as unset when it is 0. Date, currency and sum boxes are not trimmed, so they are
        ' tested as typed. The search runs only if at least one of these controls carries
        ' something.
        If If(cmbGroups.SelectedValue, -1) = -1 AndAlso cmbResidents.SelectedValue = 0 AndAlso tbD_U_ISB_ID.Text.Length = 0 AndAlso tbDOG_D_LOAD.Text.Length = 0 AndAlso tbDOG_D_LOAD_END.Text.Length = 0 AndAlso tbN_KONTR.Text.Length = 0 AndAlso tbD_KONTR.Text.Length = 0 AndAlso tbD_KONTR_END.Text.Length = 0 AndAlso tbN_DOPSOGL.Text.Length = 0 AndAlso tbD_DOPSOGL.Text.Length = 0 AndAlso tbD_DOPSOGL_END.Text.Length = 0 AndAlso cmbKVALK.Text.Length = 0 AndAlso tbSUMK.Text.Length = 0 AndAlso tbD_END.Text.Length = 0 AndAlso tbD_END_END.Text.Length = 0 Then
            Message.Information("Задайте критерии отбора для поиска информации.", "")
        Else
            ' With CommandType.StoredProcedure, SqlClient binds parameters by name, so the order
            ' of the AddWithValue calls below does not matter.
            Dim CMD As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.FIND_DOGOVOR", CommandType.StoredProcedure)
            With CMD.Parameters
                ' Bank and user identifiers are sent on every search, whichever criteria the user
                ' filled in.
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@UID", Current.User.UID)
                ' Only a positive group or resident id is sent. Any other value, including 0,
                ' reaches the procedure as NULL.
                .AddWithValue("@GROUP_ID", If(cmbGroups.SelectedValue > 0, cmbGroups.SelectedValue, DBNull.Value))
                .AddWithValue("@RESIDENT_ID", If(cmbResidents.SelectedValue > 0, cmbResidents.SelectedValue, DBNull.Value))
                .AddWithValue("@U_ISB_ID", If(tbD_U_ISB_ID.Text.Length > 0, tbD_U_ISB_ID.Text, DBNull.Value))
                .AddWithValue("@D_LOAD", If(tbDOG_D_LOAD.Text.Length > 0, Convert.Date.FromString(tbDOG_D_LOAD.Text, "dd.MM.yyyy"), DBNull.Value))
                ' When the end box is filled, its own date is sent. When it is empty but hidden
                ' and the start box holds a day, the start day is sent as the end too. That turns
                ' the pair into a single-day match: @D_LOAD and @D_LOAD_END carry the same date. A
                ' visible, empty end box sends NULL instead.
                .AddWithValue("@D_LOAD_END", If(tbDOG_D_LOAD_END.Text.Length > 0, Convert.Date.FromString(tbDOG_D_LOAD_END.Text, "dd.MM.yyyy"), If(Not tbDOG_D_LOAD_END.Visible AndAlso tbDOG_D_LOAD.Text.Length > 0, Convert.Date.FromString(tbDOG_D_LOAD.Text, "dd.MM.yyyy"), DBNull.Value)))
                .AddWithValue("@N_KONTR", If(tbN_KONTR.Text.Length > 0, tbN_KONTR.Text, DBNull.Value))
                .AddWithValue("@D_KONTR", If(tbD_KONTR.Text.Length > 0, Convert.Date.FromString(tbD_KONTR.Text, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_KONTR_END", If(tbD_KONTR_END.Text.Length > 0, Convert.Date.FromString(tbD_KONTR_END.Text, "dd.MM.yyyy"), If(Not tbD_KONTR_END.Visible AndAlso tbD_KONTR.Text.Length > 0, Convert.Date.FromString(tbD_KONTR.Text, "dd.MM.yyyy"), DBNull.Value)))
                .AddWithValue("@N_DOPSOGL", If(tbN_DOPSOGL.Text.Length > 0, tbN_DOPSOGL.Text, DBNull.Value))
                .AddWithValue("@D_DOPSOGL", If(tbD_DOPSOGL.Text.Length > 0, Convert.Date.FromString(tbD_DOPSOGL.Text, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_DOPSOGL_END", If(tbD_DOPSOGL_END.Text.Length > 0, Convert.Date.FromString(tbD_DOPSOGL_END.Text, "dd.MM.yyyy"), If(Not tbD_DOPSOGL_END.Visible AndAlso tbD_DOPSOGL.Text.Length > 0, Convert.Date.FromString(tbD_DOPSOGL.Text, "dd.MM.yyyy"), DBNull.Value)))
                ' The combo's Text is sent, not its SelectedValue, so typed text is passed as it
                ' stands.
                .AddWithValue("@KVALK", If(cmbKVALK.Text.Length > 0, cmbKVALK.Text, DBNull.Value))
                ' CDec parses using the current culture and throws InvalidCastException on text
                ' that is not a number, which stops the search before any query runs.
                .AddWithValue("@SUMK", If(tbSUMK.Text.Length > 0, CDec(tbSUMK.Text), DBNull.Value))
                .AddWithValue("@D_END", If(tbD_END.Text.Length > 0, Convert.Date.FromString(tbD_END.Text, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_END_END", If(tbD_END_END.Text.Length > 0, Convert.Date.FromString(tbD_END_END.Text, "dd.MM.yyyy"), If(Not tbD_END_END.Visible AndAlso tbD_END.Text.Length > 0, Convert.Date.FromString(tbD_END.Text, "dd.MM.yyyy"), DBNull.Value)))
            End With
            ' The returned info carries a status, an error for the failure case and, on success,
            ' the result table in DT.
            Dim I As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(CMD)
            If I.Status <> Security.ExecuteCommandStatus.OK Then
                ' On failure the grid is left as it was, so earlier results stay on screen.
                Message.Error("Ошибка поиска информации контрактов (договоров).", I.Error, Me.Text)
            Else
                ' The grid is refreshed only when CheckMaxRowCount returns True for this row
                ' count. Otherwise the new table is discarded.
                If CheckMaxRowCount(GridDogovor, I.DT.Rows.Count) Then
                    GridDogovor.UpdateDataSource(I.DT)
                    ' The grid's own RowCount is read after the update, so the "nothing found"
                    ' message follows what the grid now shows.
                    If GridDogovor.RowCount = 0 Then
                        Message.Information("По заданным условиям информации не найдено.", Me.Text)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches with dbo.FIND_PS into GridUK. It uses the same pattern, with registration-number,
    ''' contract-code and close-date criteria added.
    ''' </summary>
    Private Sub SearchPS()
        tbPS_U_ISB_ID.Text = tbPS_U_ISB_ID.Text.Trim
        tbN_PS.Text = tbN_PS.Text.Trim
        tbRegN1.Text = tbRegN1.Text.Trim
        tbRegN2.Text = tbRegN2.Text.Trim
        tbContractCode.Text = tbContractCode.Text.Trim
        tbPR_RES.Text = tbPR_RES.Text.Trim
        tbPS_N_KONTR.Text = tbPS_N_KONTR.Text.Trim
        ' This check also covers the close-date pair, so a search can run on tbD_CLOSE alone.
        If If(cmbGroups.SelectedValue, -1) = -1 AndAlso cmbResidents.SelectedValue = 0 AndAlso tbPS_U_ISB_ID.Text.Length = 0 AndAlso tbPS_D_LOAD.Text.Length = 0 AndAlso tbPS_D_LOAD_END.Text.Length = 0 AndAlso tbN_PS.Text.Length = 0 AndAlso tbRegN1.Text.Length = 0 AndAlso tbRegN2.Text.Length = 0 AndAlso tbContractCode.Text.Length = 0 AndAlso tbPR_RES.Text.Length = 0 AndAlso tbPS_N_KONTR.Text.Length = 0 AndAlso tbPS_D_KONTR.Text.Length = 0 AndAlso tbPS_D_KONTR_END.Text.Length = 0 AndAlso cmbPS_KVALK.Text.Length = 0 AndAlso tbPS_D_END.Text.Length = 0 AndAlso tbPS_D_END_END.Text.Length = 0 AndAlso tbD_CLOSE.Text.Length = 0 AndAlso tbD_CLOSE_END.Text.Length = 0 Then
            Message.Information("Задайте критерии отбора для поиска информации.", "")
        Else
            Dim CMD As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.FIND_PS", CommandType.StoredProcedure)
            With CMD.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@UID", Current.User.UID)
                .AddWithValue("@GROUP_ID", If(cmbGroups.SelectedValue > 0, cmbGroups.SelectedValue, DBNull.Value))
                .AddWithValue("@RESIDENT_ID", If(cmbResidents.SelectedValue > 0, cmbResidents.SelectedValue, DBNull.Value))
                .AddWithValue("@U_ISB_ID", If(tbPS_U_ISB_ID.Text.Length > 0, tbPS_U_ISB_ID.Text, DBNull.Value))
                .AddWithValue("@D_LOAD", If(tbPS_D_LOAD.Text.Length > 0, Convert.Date.FromString(tbPS_D_LOAD.Text, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_LOAD_END", If(tbPS_D_LOAD_END.Text.Length > 0, Convert.Date.FromString(tbPS_D_LOAD_END.Text, "dd.MM.yyyy"), If(Not tbPS_D_LOAD_END.Visible AndAlso tbPS_D_LOAD.Text.Length > 0, Convert.Date.FromString(tbPS_D_LOAD.Text, "dd.MM.yyyy"), DBNull.Value)))
                .AddWithValue("@N_PS", If(tbN_PS.Text.Length > 0, tbN_PS.Text, DBNull.Value))
                .AddWithValue("@REGN_1", If(tbRegN1.Text.Length > 0, tbRegN1.Text, DBNull.Value))
                .AddWithValue("@REGN_2", If(tbRegN2.Text.Length > 0, tbRegN2.Text, DBNull.Value))
                ' The text in tbContractCode is sent under the name @VID_KONTR, not under a name
                ' matching the box.
                .AddWithValue("@VID_KONTR", If(tbContractCode.Text.Length > 0, tbContractCode.Text, DBNull.Value))
                .AddWithValue("@PR_RES", If(tbPR_RES.Text.Length > 0, tbPR_RES.Text, DBNull.Value))
                ' This routine's own contract box, tbPS_N_KONTR, is used here, not the tbN_KONTR
                ' box read by SearchDogovor.
                .AddWithValue("@N_KONTR", If(tbPS_N_KONTR.Text.Length > 0, tbPS_N_KONTR.Text, DBNull.Value))
                .AddWithValue("@D_KONTR", If(tbPS_D_KONTR.Text.Length > 0, Convert.Date.FromString(tbPS_D_KONTR.Text, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_KONTR_END", If(tbPS_D_KONTR_END.Text.Length > 0, Convert.Date.FromString(tbPS_D_KONTR_END.Text, "dd.MM.yyyy"), If(Not tbPS_D_KONTR_END.Visible AndAlso tbPS_D_KONTR.Text.Length > 0, Convert.Date.FromString(tbPS_D_KONTR.Text, "dd.MM.yyyy"), DBNull.Value)))
                .AddWithValue("@KVALK", If(cmbPS_KVALK.Text.Length > 0, cmbPS_KVALK.Text, DBNull.Value))
                .AddWithValue("@D_END", If(tbPS_D_END.Text.Length > 0, Convert.Date.FromString(tbPS_D_END.Text, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_END_END", If(tbPS_D_END_END.Text.Length > 0, Convert.Date.FromString(tbPS_D_END_END.Text, "dd.MM.yyyy"), If(Not tbPS_D_END_END.Visible AndAlso tbPS_D_END.Text.Length > 0, Convert.Date.FromString(tbPS_D_END.Text, "dd.MM.yyyy"), DBNull.Value)))
                .AddWithValue("@D_CLOSE", If(tbD_CLOSE.Text.Length > 0, Convert.Date.FromString(tbD_CLOSE.Text, "dd.MM.yyyy"), DBNull.Value))
                ' The close-date pair follows the same rule: a hidden, empty end box copies the
                ' start day.
                .AddWithValue("@D_CLOSE_END", If(tbD_CLOSE_END.Text.Length > 0, Convert.Date.FromString(tbD_CLOSE_END.Text, "dd.MM.yyyy"), If(Not tbD_CLOSE_END.Visible AndAlso tbD_CLOSE.Text.Length > 0, Convert.Date.FromString(tbD_CLOSE.Text, "dd.MM.yyyy"), DBNull.Value)))
            End With
            Dim I As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(CMD)
            If I.Status <> Security.ExecuteCommandStatus.OK Then
                Message.Error("Ошибка поиска информации УК (ПС).", I.Error, Me.Text)
            Else
                ' Limited and shown in the same way as the other grids, but in GridUK.
                If CheckMaxRowCount(GridUK, I.DT.Rows.Count) Then
                    GridUK.UpdateDataSource(I.DT)
                    If GridUK.RowCount = 0 Then
                        Message.Information("По заданным условиям информации не найдено.", Me.Text)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches with dbo.FIND_PD into GridPD. Besides the shared filters, it takes a GUID text, a
    ''' document number and date range, a code, a currency and a sum.
    ''' </summary>
    Private Sub SearchPD()
        tbPD_U_ISB_ID.Text = tbPD_U_ISB_ID.Text.Trim
        tbPD_SPR_GUID.Text = tbPD_SPR_GUID.Text.Trim
        tbN_GTD.Text = tbN_GTD.Text.Trim
        tbKODD.Text = tbKODD.Text.Trim
        ' tbPD_SPR_GUID is trimmed and checked here like the other text boxes, so a GUID alone is
        ' enough to start a search.
        If If(cmbGroups.SelectedValue, -1) = -1 AndAlso cmbResidents.SelectedValue = 0 AndAlso tbPD_U_ISB_ID.Text.Length = 0 AndAlso tbPD_SPR_GUID.Text.Length = 0 AndAlso tbPD_D_LOAD.Text.Length = 0 AndAlso tbPD_D_LOAD_END.Text.Length = 0 AndAlso tbN_GTD.Text.Length = 0 AndAlso tbD_DOC.Text.Length = 0 AndAlso tbD_DOC_END.Text.Length = 0 AndAlso tbKODD.Text.Length = 0 AndAlso cmbPD_VAL.Text.Length = 0 AndAlso tbPD_SUM.Text.Length = 0 Then
            Message.Information("Задайте критерии отбора для поиска информации.", "")
        Else
            Dim CMD As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.FIND_PD", CommandType.StoredProcedure)
            With CMD.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@UID", Current.User.UID)
                .AddWithValue("@GROUP_ID", If(cmbGroups.SelectedValue > 0, cmbGroups.SelectedValue, DBNull.Value))
                .AddWithValue("@RESIDENT_ID", If(cmbResidents.SelectedValue > 0, cmbResidents.SelectedValue, DBNull.Value))
                .AddWithValue("@U_ISB_ID", If(tbPD_U_ISB_ID.Text.Length > 0, tbPD_U_ISB_ID.Text, DBNull.Value))
                .AddWithValue("@D_LOAD", If(tbPD_D_LOAD.Text.Length > 0, Convert.Date.FromString(tbPD_D_LOAD.Text, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_LOAD_END", If(tbPD_D_LOAD_END.Text.Length > 0, Convert.Date.FromString(tbPD_D_LOAD_END.Text, "dd.MM.yyyy"), If(Not tbPD_D_LOAD_END.Visible AndAlso tbPD_D_LOAD.Text.Length > 0, Convert.Date.FromString(tbPD_D_LOAD.Text, "dd.MM.yyyy"), DBNull.Value)))
                .AddWithValue("@N_GTD", If(tbN_GTD.Text.Length > 0, tbN_GTD.Text, DBNull.Value))
                .AddWithValue("@D_DOC", If(tbD_DOC.Text.Length > 0, Convert.Date.FromString(tbD_DOC.Text, "dd.MM.yyyy"), DBNull.Value))
                ' When tbD_DOC_END is hidden and empty, the single tbD_DOC day is sent as both
                ' ends of the range.
                .AddWithValue("@D_DOC_END", If(tbD_DOC_END.Text.Length > 0, Convert.Date.FromString(tbD_DOC_END.Text, "dd.MM.yyyy"), If(Not tbD_DOC_END.Visible AndAlso tbD_DOC.Text.Length > 0, Convert.Date.FromString(tbD_DOC.Text, "dd.MM.yyyy"), DBNull.Value)))
                .AddWithValue("@KODD", If(tbKODD.Text.Length > 0, tbKODD.Text, DBNull.Value))
                .AddWithValue("@VAL", If(cmbPD_VAL.Text.Length > 0, cmbPD_VAL.Text, DBNull.Value))
                ' CDec throws on non-numeric text, which ends the routine before the command runs.
                .AddWithValue("@SUM", If(tbPD_SUM.Text.Length > 0, CDec(tbPD_SUM.Text), DBNull.Value))
                ' The GUID text is sent as typed, with no parsing. Its format is left to the
                ' procedure.
                .AddWithValue("@SPR_GUID", If(tbPD_SPR_GUID.Text.Length > 0, tbPD_SPR_GUID.Text, DBNull.Value))
            End With
            Dim I As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(CMD)
            If I.Status <> Security.ExecuteCommandStatus.OK Then
                Message.Error("Ошибка поиска информации ПД.", I.Error, Me.Text)
            Else
                ' The same row-count gate as the other grids applies, but to GridPD.
                If CheckMaxRowCount(GridPD, I.DT.Rows.Count) Then
                    GridPD.UpdateDataSource(I.DT)
                    If GridPD.RowCount = 0 Then
                        Message.Information("По заданным условиям информации не найдено.", Me.Text)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Searches with dbo.FIND_OPLATA into GridOplata. It uses load and reference date ranges, a
    ''' code, a currency and a sum.
    ''' </summary>
    Private Sub SearchOplata()
        ' Only the two free-text boxes are trimmed here. The date, currency and sum boxes are
        ' checked as typed.
        tbOPL_U_ISB_ID.Text = tbOPL_U_ISB_ID.Text.Trim
        tbKODOP.Text = tbKODOP.Text.Trim
        If If(cmbGroups.SelectedValue, -1) = -1 AndAlso cmbResidents.SelectedValue = 0 AndAlso tbOPL_U_ISB_ID.Text.Length = 0 AndAlso tbOPL_D_LOAD.Text.Length = 0 AndAlso tbOPL_D_LOAD_END.Text.Length = 0 AndAlso tbD_REFER.Text.Length = 0 AndAlso tbD_REFER_END.Text.Length = 0 AndAlso tbKODOP.Text.Length = 0 AndAlso cmbOPL_VAL.Text.Length = 0 AndAlso tbOPL_SUM.Text.Length = 0 Then
            Message.Information("Задайте критерии отбора для поиска информации.", "")
        Else
            Dim CMD As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.FIND_OPLATA", CommandType.StoredProcedure)
            With CMD.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@UID", Current.User.UID)
                .AddWithValue("@GROUP_ID", If(cmbGroups.SelectedValue > 0, cmbGroups.SelectedValue, DBNull.Value))
                .AddWithValue("@RESIDENT_ID", If(cmbResidents.SelectedValue > 0, cmbResidents.SelectedValue, DBNull.Value))
                .AddWithValue("@U_ISB_ID", If(tbOPL_U_ISB_ID.Text.Length > 0, tbOPL_U_ISB_ID.Text, DBNull.Value))
                .AddWithValue("@D_LOAD", If(tbOPL_D_LOAD.Text.Length > 0, Convert.Date.FromString(tbOPL_D_LOAD.Text, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@D_LOAD_END", If(tbOPL_D_LOAD_END.Text.Length > 0, Convert.Date.FromString(tbOPL_D_LOAD_END.Text, "dd.MM.yyyy"), If(Not tbOPL_D_LOAD_END.Visible AndAlso tbOPL_D_LOAD.Text.Length > 0, Convert.Date.FromString(tbOPL_D_LOAD.Text, "dd.MM.yyyy"), DBNull.Value)))
                .AddWithValue("@D_REFER", If(tbD_REFER.Text.Length > 0, Convert.Date.FromString(tbD_REFER.Text, "dd.MM.yyyy"), DBNull.Value))
                ' If tbD_REFER_END is hidden and empty, the tbD_REFER day fills both ends.
                .AddWithValue("@D_REFER_END", If(tbD_REFER_END.Text.Length > 0, Convert.Date.FromString(tbD_REFER_END.Text, "dd.MM.yyyy"), If(Not tbD_REFER_END.Visible AndAlso tbD_REFER.Text.Length > 0, Convert.Date.FromString(tbD_REFER.Text, "dd.MM.yyyy"), DBNull.Value)))
                .AddWithValue("@KODOP", If(tbKODOP.Text.Length > 0, tbKODOP.Text, DBNull.Value))
                ' As with the other currency combos, the displayed Text is sent, not
                ' SelectedValue.
                .AddWithValue("@VAL", If(cmbOPL_VAL.Text.Length > 0, cmbOPL_VAL.Text, DBNull.Value))
                .AddWithValue("@SUM", If(tbOPL_SUM.Text.Length > 0, CDec(tbOPL_SUM.Text), DBNull.Value))
            End With
            ' Failure shows the error and leaves GridOplata unchanged.
            Dim I As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(CMD)
            If I.Status <> Security.ExecuteCommandStatus.OK Then
                Message.Error("Ошибка поиска информации платежей.", I.Error, Me.Text)
            Else
                ' The table is shown only when CheckMaxRowCount accepts its row count. The
                ' empty-result message then depends on the refreshed grid.
                If CheckMaxRowCount(GridOplata, I.DT.Rows.Count) Then
                    GridOplata.UpdateDataSource(I.DT)
                    If GridOplata.RowCount = 0 Then
                        Message.Information("По заданным условиям информации не найдено.", Me.Text)
                    End If
                End If
            End If
        End If
    End Sub

End Class
