' Loads one confirmation record into the form's controls, either from SPR_CONFIRM through
' Read_DT_FROM_SPR_CONFIRM or from SPR_CONFIRM_VBK through Read_DT_FROM_SPR_CONFIRM_VBK. Each
' method runs a stored procedure keyed by gBANK_ID, _resident_id and PD_ID_GTD_ID, reads only the
' first row, and copies its columns into text boxes, combo boxes and check boxes, mostly turning
' DBNull into empty text, no selection or unchecked. Both also set the string fields
' pLAST_D_LOAD_GTD, pGTD_ID and pSTAT_ID, which hold either the text NULL or a value ready to be
' placed into later SQL text. An empty result closes and disposes the form, while any exception is
' reported and leaves the form as far as it was filled. The shared gConString is closed in Finally
' on every path.
Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Besides filling the controls, this can switch the form into correction mode when the row
    ''' carries an SPR_ID, so it must run before any code that reads chkKOR or sFrom.
    ''' </summary>
    Private Sub Read_DT_FROM_SPR_CONFIRM()
        Dim dsGTD As New DataSet

        Try
            ' The parameter values are written straight into the EXECUTE text, so each must render
            ' as a valid SQL literal; PD_ID_GTD_ID is concatenated exactly as it stands.
            Dim daGTD As New SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_SELECT_PD_BY_ID  @BANK_ID     = " & gBANK_ID.ToString & _
                                                      ", @RESIDENT_ID = " & _resident_id.ToString & _
                                                      ", @PD_ID       = " & PD_ID_GTD_ID, _
                                                      gConString)
            daGTD.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens gConString if it is closed, and the Finally block closes it afterwards
            ' whichever way the method ends.
            daGTD.Fill(dsGTD)

            ' Tables(0) assumes the procedure returns at least one result set; if it returns none,
            ' the exception is shown by the Catch. Only row 0 is read, so any further rows are
            ' ignored.
            If dsGTD.Tables(0).Rows.Count <= 0 Then
                MsgError("ДТ не найдена.", Me.Text)
                ' Exit Sub follows so that no control is touched after the form has been closed
                ' and disposed; the Finally block still runs.
                Me.Close()
                Me.Dispose(True)
                Exit Sub

            Else
                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("D_DOC")) Then
                    tbD_DOC.Text = ""
                Else
                    tbD_DOC.Text = Format(dsGTD.Tables(0).Rows(0).Item("D_DOC"), "dd.MM.yyyy")
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD")) Then
                    tbLAST_D_LOAD_GTD.Text = ""
                    ' The text NULL is stored rather than an empty string so that the field can go
                    ' straight into SQL text.
                    pLAST_D_LOAD_GTD = "NULL"
                Else
                    tbLAST_D_LOAD_GTD.Text = Format(dsGTD.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy")
                    ' The text box shows only the day, while the string passed to
                    ' FormatDateForSQL2 keeps hours and minutes, so a value at 14:30 keeps its
                    ' time here but not in tbLAST_D_LOAD_GTD.
                    pLAST_D_LOAD_GTD = FormatDateForSQL2(Format(dsGTD.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy HH:mm"))
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("KODD")) Then
                    cmbKODD.Text = ""
                Else
                    cmbKODD.Text = dsGTD.Tables(0).Rows(0).Item("KODD").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("N_GTD")) Then
                    tbN_GTD.Text = ""
                Else
                    tbN_GTD.Text = dsGTD.Tables(0).Rows(0).Item("N_GTD").ToString.Trim
                End If

                ' There is no DBNull check here: DBNull.ToString gives an empty string, and
                ' FindStringExact returns -1, which clears the selection, when no item matches
                ' exactly.
                cmbVALP.SelectedIndex = cmbVALP.FindStringExact(dsGTD.Tables(0).Rows(0).Item("VALP").ToString.Trim)

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("SUMP")) Then
                    tbSUMP.Text = ""
                Else
                    tbSUMP.Text = dsGTD.Tables(0).Rows(0).Item("SUMP").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("SUMP_OZHID")) Then
                    tbSUMP_OZHID.Text = ""
                Else
                    tbSUMP_OZHID.Text = dsGTD.Tables(0).Rows(0).Item("SUMP_OZHID").ToString.Trim
                End If


                ' The index is looked up in cmbVALK but applied to cmbNameVALK, so this relies on
                ' both lists holding matching items at the same positions; an index beyond
                ' cmbNameVALK's items throws and is reported by the Catch.
                cmbNameVALK.SelectedIndex = cmbVALK.FindStringExact(dsGTD.Tables(0).Rows(0).Item("VALK").ToString.Trim)

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("SUMK")) Then
                    tbSUMK.Text = ""
                Else
                    tbSUMK.Text = dsGTD.Tables(0).Rows(0).Item("SUMK").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("SUMK_OZHID")) Then
                    tbSUMK_OZHID.Text = ""
                Else
                    tbSUMK_OZHID.Text = dsGTD.Tables(0).Rows(0).Item("SUMK_OZHID").ToString.Trim
                End If

                ' Only nullness is tested, so a stored 0 still checks the box; the same rule holds
                ' for PR_NOT_SALDO and KOR_GTD below.
                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PR_NOT_CALC")) Then
                    chkPR_NOT_CALC.Checked = False
                Else
                    chkPR_NOT_CALC.Checked = True
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PR_NOT_SALDO")) Then
                    chkPR_NOT_SALDO.Checked = False
                Else
                    chkPR_NOT_SALDO.Checked = True
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PRIZ_POST")) Then
                    cmbPRIZ_POST.SelectedIndex = -1
                Else
                    ' FindString matches by prefix rather than exact text, so a stored value
                    ' selects the first item whose text begins with it.
                    cmbPRIZ_POST.SelectedIndex = cmbPRIZ_POST.FindString(dsGTD.Tables(0).Rows(0).Item("PRIZ_POST").ToString.Trim)
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("D_OZHID")) Then
                    tbD_OZHID.Text = ""
                Else
                    tbD_OZHID.Text = Format(dsGTD.Tables(0).Rows(0).Item("D_OZHID"), "dd.MM.yyyy")
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("KODS")) Then
                    cmbKODS.SelectedIndex = -1
                Else
                    ' An unknown KODS value yields -1 from FindStringExact and leaves nothing
                    ' selected, the same as a DBNull.
                    cmbKODS.SelectedIndex = cmbKODS.FindStringExact(dsGTD.Tables(0).Rows(0).Item("KODS").ToString.Trim)
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PRIM_VBK")) Then
                    tbPRIM_VBK.Text = ""
                Else
                    tbPRIM_VBK.Text = dsGTD.Tables(0).Rows(0).Item("PRIM_VBK").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PR_DU")) Then
                    tbPR_DU.Text = ""
                Else
                    tbPR_DU.Text = dsGTD.Tables(0).Rows(0).Item("PR_DU").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PR1_DU")) Then
                    tbPR1_DU.Text = ""
                Else
                    tbPR1_DU.Text = dsGTD.Tables(0).Rows(0).Item("PR1_DU").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PRIM")) Then
                    tbPrim.Text = ""
                Else
                    tbPrim.Text = dsGTD.Tables(0).Rows(0).Item("PRIM").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PR_N_RAZDEL_VBK_RIM")) Then
                    tbPR_N_RAZDEL_VBK.Text = ""
                Else
                    tbPR_N_RAZDEL_VBK.Text = dsGTD.Tables(0).Rows(0).Item("PR_N_RAZDEL_VBK_RIM").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("KOR_GTD")) Then
                    chkKOR_GTD.Checked = False
                Else
                    chkKOR_GTD.Checked = True
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("N_KOR_GTD")) Then
                    tbN_KOR_GTD.Text = ""
                Else
                    tbN_KOR_GTD.Text = dsGTD.Tables(0).Rows(0).Item("N_KOR_GTD").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PRIM_VBK_GR12")) Then
                    tbPRIM_VBK_GR12.Text = ""
                Else
                    tbPRIM_VBK_GR12.Text = dsGTD.Tables(0).Rows(0).Item("PRIM_VBK_GR12").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("GTD_ID")) Then
                    pGTD_ID = "NULL"
                Else
                    ' The value is wrapped in single quotes for later SQL text; a GTD_ID of 42
                    ' becomes '42', and a DBNull becomes the unquoted word NULL.
                    pGTD_ID = "'" & dsGTD.Tables(0).Rows(0).Item("GTD_ID").ToString.Trim & "'"
                End If

                ' These five columns are not checked for DBNull: DBNull.ToString yields an empty
                ' string, and unlike the fields above the text is not trimmed.
                tbPR_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("PR_265FZ").ToString
                tbSUM1_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("SUM1_265FZ").ToString
                tbSUM1_N_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("SUM1_N_265FZ").ToString
                tbSUM2_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("SUM2_265FZ").ToString
                tbSUM2_N_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("SUM2_N_265FZ").ToString

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("DOL_BANK")) Then
                    tbDOLUpolnomB.Text = ""
                Else
                    tbDOLUpolnomB.Text = dsGTD.Tables(0).Rows(0).Item("DOL_BANK").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("FIO_BANK")) Then
                    cmbFIOUpolnomB.Text = ""
                Else
                    cmbFIOUpolnomB.Text = dsGTD.Tables(0).Rows(0).Item("FIO_BANK").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("DOL_RES_1")) Then
                    tbDOLUpolnomR1.Text = ""
                Else
                    tbDOLUpolnomR1.Text = dsGTD.Tables(0).Rows(0).Item("DOL_RES_1").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("FIO_RES_1")) Then
                    cmbFIOUpolnomR1.Text = ""
                Else
                    cmbFIOUpolnomR1.Text = dsGTD.Tables(0).Rows(0).Item("FIO_RES_1").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("DOL_RES_2")) Then
                    tbDOLUpolnomR2.Text = ""
                Else
                    tbDOLUpolnomR2.Text = dsGTD.Tables(0).Rows(0).Item("DOL_RES_2").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("FIO_RES_2")) Then
                    cmbFIOUpolnomR2.Text = ""
                Else
                    cmbFIOUpolnomR2.Text = dsGTD.Tables(0).Rows(0).Item("FIO_RES_2").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("THIRD_PARTY_ID")) Then
                    cmbTHIRD_PARTY.SelectedValue = -1
                Else
                    ' DirectCast needs the column's boxed value to be exactly Integer; a value of
                    ' another numeric type throws InvalidCastException, which the Catch reports.
                    cmbTHIRD_PARTY.SelectedValue = DirectCast(dsGTD.Tables(0).Rows(0).Item("THIRD_PARTY_ID"), Integer)
                End If

                ' Same quoting rule as pGTD_ID: a STAT_ID of 7 becomes '7', and a DBNull becomes
                ' NULL.
                pSTAT_ID = If(Not IsDBNull(dsGTD.Tables(0).Rows(0).Item("STAT_ID")), "'" & dsGTD.Tables(0).Rows(0).Item("STAT_ID").ToString.Trim & "'", "NULL")

                ' A non-null SPR_ID marks the row as already having a predecessor, so the form
                ' switches to correction mode. This block must stay after the PR_NOT_CALC read
                ' above, because it overrides that check box to False and clears tbD_IZM_FOR_KOR.
                If Not IsDBNull(dsGTD.Tables(0).Rows(0).Item("SPR_ID")) Then
                    chkKOR.Checked = True
                    sFrom = "SPR_CONFIRM_KOR"
                    tbD_IZM_FOR_KOR.Text = ""
                    chkPR_NOT_CALC.Checked = False
                End If
            End If

        Catch ex As Exception
            ' Returning here leaves whatever controls were filled before the failure, and the form
            ' stays open.
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbCrLf & ex.Message.ToString, Me.Text)
            Exit Sub
        Finally
            ' Runs after both Exit Sub statements as well, so gConString is left closed on every
            ' path.
            gConString.Close()
        End Try
    End Sub

    Private Sub Read_DT_FROM_SPR_CONFIRM_VBK()
        Dim dsGTD As New DataSet

        Try
            Dim daGTD As New SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_VBK_SELECT_PD_BY_ID  @BANK_ID     = " & gBANK_ID.ToString & _
                                                      ", @RESIDENT_ID = " & _resident_id.ToString & _
                                                      ", @PS_ID       = " & _ps_id.ToString & _
                                                      ", @PD_VBK_ID   = " & PD_ID_GTD_ID, _
                                                      gConString)
            daGTD.SelectCommand.CommandTimeout = gCommandTimeout
            daGTD.Fill(dsGTD)

            ' As in the SPR_CONFIRM reader, an empty result closes and disposes the form and skips
            ' every control assignment.
            If dsGTD.Tables(0).Rows.Count <= 0 Then
                MsgError("ДТ не найдена.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub

            Else
                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("D_DOC")) Then
                    tbD_DOC.Text = ""
                Else
                    tbD_DOC.Text = Format(dsGTD.Tables(0).Rows(0).Item("D_DOC"), "dd.MM.yyyy")
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD")) Then
                    tbLAST_D_LOAD_GTD.Text = ""
                    pLAST_D_LOAD_GTD = "NULL"
                Else
                    tbLAST_D_LOAD_GTD.Text = Format(dsGTD.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy")
                    ' The full date and time are handed on to FormatDateForSQL2, while the text
                    ' box shows the day only.
                    pLAST_D_LOAD_GTD = FormatDateForSQL2(Format(dsGTD.Tables(0).Rows(0).Item("LAST_D_LOAD_GTD"), "dd.MM.yyyy HH:mm"))
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("KODD")) Then
                    cmbKODD.Text = ""
                Else
                    cmbKODD.Text = dsGTD.Tables(0).Rows(0).Item("KODD").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("N_GTD")) Then
                    tbN_GTD.Text = ""
                Else
                    tbN_GTD.Text = dsGTD.Tables(0).Rows(0).Item("N_GTD").ToString.Trim
                End If

                cmbVALP.SelectedIndex = cmbVALP.FindStringExact(dsGTD.Tables(0).Rows(0).Item("VALP").ToString.Trim)

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("SUMP")) Then
                    tbSUMP.Text = ""
                Else
                    tbSUMP.Text = dsGTD.Tables(0).Rows(0).Item("SUMP").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("SUMP_OZHID")) Then
                    tbSUMP_OZHID.Text = ""
                Else
                    tbSUMP_OZHID.Text = dsGTD.Tables(0).Rows(0).Item("SUMP_OZHID").ToString.Trim
                End If

                ' As above, the position found in cmbVALK is used as an index into cmbNameVALK.
                cmbNameVALK.SelectedIndex = cmbVALK.FindStringExact(dsGTD.Tables(0).Rows(0).Item("VALK").ToString.Trim)

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("SUMK")) Then
                    tbSUMK.Text = ""
                Else
                    tbSUMK.Text = dsGTD.Tables(0).Rows(0).Item("SUMK").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("SUMK_OZHID")) Then
                    tbSUMK_OZHID.Text = ""
                Else
                    tbSUMK_OZHID.Text = dsGTD.Tables(0).Rows(0).Item("SUMK_OZHID").ToString.Trim
                End If

                ' These fields have no source in this result set, so they are forced to an empty
                ' or unchecked state; this keeps values from an earlier load from leaking into a
                ' VBK record.
                tbD_IZM_FOR_KOR.Text = ""

                chkPR_NOT_CALC.Checked = False

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PR_NOT_SALDO")) Then
                    chkPR_NOT_SALDO.Checked = False
                Else
                    chkPR_NOT_SALDO.Checked = True
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PRIZ_POST")) Then
                    cmbPRIZ_POST.SelectedIndex = -1
                Else
                    ' Prefix match, so the first item starting with the stored text is selected.
                    cmbPRIZ_POST.SelectedIndex = cmbPRIZ_POST.FindString(dsGTD.Tables(0).Rows(0).Item("PRIZ_POST").ToString.Trim)
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("D_OZHID")) Then
                    tbD_OZHID.Text = ""
                Else
                    tbD_OZHID.Text = Format(dsGTD.Tables(0).Rows(0).Item("D_OZHID"), "dd.MM.yyyy")
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("KODS")) Then
                    cmbKODS.SelectedIndex = -1
                Else
                    cmbKODS.SelectedIndex = cmbKODS.FindStringExact(dsGTD.Tables(0).Rows(0).Item("KODS").ToString.Trim)
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PRIM_VBK")) Then
                    tbPRIM_VBK.Text = ""
                Else
                    tbPRIM_VBK.Text = dsGTD.Tables(0).Rows(0).Item("PRIM_VBK").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PR_DU")) Then
                    tbPR_DU.Text = ""
                Else
                    tbPR_DU.Text = dsGTD.Tables(0).Rows(0).Item("PR_DU").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PR1_DU")) Then
                    tbPR1_DU.Text = ""
                Else
                    tbPR1_DU.Text = dsGTD.Tables(0).Rows(0).Item("PR1_DU").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PR_N_RAZDEL_VBK_RIM")) Then
                    tbPR_N_RAZDEL_VBK.Text = ""
                Else
                    tbPR_N_RAZDEL_VBK.Text = dsGTD.Tables(0).Rows(0).Item("PR_N_RAZDEL_VBK_RIM").ToString.Trim
                End If

                ' The correction-declaration flag and its number are always reset for VBK records,
                ' whatever the form held before.
                chkKOR_GTD.Checked = False
                tbN_KOR_GTD.Text = ""

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("PRIM_VBK_GR12")) Then
                    tbPRIM_VBK_GR12.Text = ""
                Else
                    tbPRIM_VBK_GR12.Text = dsGTD.Tables(0).Rows(0).Item("PRIM_VBK_GR12").ToString.Trim
                End If

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("GTD_ID")) Then
                    pGTD_ID = "NULL"
                Else
                    ' Quoted for later SQL text, with NULL when the column is DBNull.
                    pGTD_ID = "'" & dsGTD.Tables(0).Rows(0).Item("GTD_ID").ToString.Trim & "'"
                End If

                pSTAT_ID = If(Not IsDBNull(dsGTD.Tables(0).Rows(0).Item("STAT_ID")), "'" & dsGTD.Tables(0).Rows(0).Item("STAT_ID").ToString.Trim & "'", "NULL")

                ' DBNull values here become empty text through ToString, and the text is not
                ' trimmed.
                tbPR_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("PR_265FZ").ToString
                tbSUM1_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("SUM1_265FZ").ToString
                tbSUM1_N_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("SUM1_N_265FZ").ToString
                tbSUM2_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("SUM2_265FZ").ToString
                tbSUM2_N_265FZ.Text = dsGTD.Tables(0).Rows(0).Item("SUM2_N_265FZ").ToString

                If IsDBNull(dsGTD.Tables(0).Rows(0).Item("THIRD_PARTY_ID")) Then
                    cmbTHIRD_PARTY.SelectedValue = -1
                Else
                    ' Requires the stored value to be boxed as Integer, or the Catch reports the
                    ' cast failure.
                    cmbTHIRD_PARTY.SelectedValue = DirectCast(dsGTD.Tables(0).Rows(0).Item("THIRD_PARTY_ID"), Integer)
                End If
            End If

        Catch ex As Exception
            ' The message names SPR_CONFIRM_VBK, so the user can tell which reader failed.
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM_VBK." & vbCrLf & ex.Message.ToString, Me.Text)
            Exit Sub
        Finally
            ' Closes the shared connection after success, an empty result or an exception alike.
            gConString.Close()
        End Try
    End Sub

End Class
